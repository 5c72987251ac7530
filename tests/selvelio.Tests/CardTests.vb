Imports System.Linq

' Mono's Windows Forms crashes (SIGSEGV) or fails to read resources when test classes show or
' build forms on several threads at once, so the whole assembly runs one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The cards are shown as their callers show them (ShowDialog); the buttons are pressed once the
' card is on screen. Numbers are whole, so the culture's decimal separator plays no part.
<Collection("Database1")>
Public Class CardTests

    ' Is1 runs once the dialog is on screen. A failed assertion in it closes the dialog and is
    ' thrown once ShowDialog has returned. Acan, if given, is what shows f (the program's own call).
    Private Shared Sub Goster(ByVal f As Form, ByVal Is1 As Action, Optional ByVal Acan As Action = Nothing)
        ' Hata carries the failure out of the Tick handler, which runs inside the dialog's message
        ' loop, where an exception would otherwise not reach the test.
        Dim Hata As Exception = Nothing
        ' A Windows Forms timer ticks on the UI thread through the loop that shows the dialog, so
        ' Is1 can touch the controls directly; 20 ms is only how often it checks.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               ' Ticks that come before the form is visible do nothing, so Is1
                               ' acts on the card as shown, after its Load has filled the boxes.
                               If Not f.Visible Then Exit Sub
                               ' Stopping first makes Is1 run exactly once, even if it takes
                               ' longer than one interval.
                               t.Stop()
                               Try
                                   Is1()
                               Catch ex As Exception
                                   Hata = ex
                                   ' Closing ends the modal loop, so a failed Is1 that never
                                   ' pressed a button cannot leave the test hanging.
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
        ' Without Acan, ShowDialog blocks until the card closes, so the Dispose and rethrow below
        ' run only after Is1 has finished.
        If Acan Is Nothing Then f.ShowDialog() Else Acan()
        t.Dispose()
        If Hata IsNot Nothing Then Throw Hata
    End Sub

    <Fact>
    Public Sub RoomCard_Ok_CopiesEveryBoxIntoItsField_AndOnlyShowsHb()
        ' The fields are set before showing; the first assertion checks that Load copied three of
        ' them into their boxes.
        Dim c As New RoomCard With {.rName = "Salon", .rAlan = 20, .rhb = 7}
        Goster(c, Sub()
                      Assert.Equal({"Salon", "20", "7"}, {c.frmName.Text, c.frmAlan.Text, c.frmHb.Text})
                      c.frmName.Text = "Mutfak"
                      c.frmAlan.Text = "1" : c.frmCevre.Text = "2" : c.frmHa.Text = "3" : c.frmHk.Text = "4" : c.frmHd.Text = "5"
                      ' frmHb is typed as 99, yet rhb must still be 7 below: the hb box is only
                      ' shown, and OK does not copy it back.
                      c.frmHb.Text = "99" : c.frmHs.Text = "6" : c.frmHser.Text = "8" : c.frmSK.Text = "9"
                      c.OK_Button.PerformClick()
                  End Sub)
        Assert.Equal(DialogResult.OK, c.DialogResult)
        Assert.Equal("Mutfak", c.rName)
        ' The array is Single because 1.0F leads it, so the whole numbers are compared as floats.
        Assert.Equal({1.0F, 2, 3, 4, 5, 7, 6, 8, 9}, {c.rAlan, c.rCevre, c.rha, c.rhk, c.rhd, c.rhb, c.rhs, c.rhser, c.rSK})
    End Sub

    <Fact>
    Public Sub GardenCard_Ok_CopiesEveryBox_AndCancelKeepsTheGivenValues()
        Dim c As New GardenCard With {.bName = "BAHÇE", .bAlan = 40, .bBHAToprak = 2}
        Goster(c, Sub()
                      ' The title is the card's bName followed by " Kartı".
                      Assert.Equal("BAHÇE Kartı", c.Text)
                      c.frmAlan.Text = "99"
                      ' Cancel after editing a box: the asserts below show that the typed 99 never
                      ' reaches bAlan.
                      c.Cancel_Button.PerformClick()
                  End Sub)
        Assert.Equal(DialogResult.Cancel, c.DialogResult)
        Assert.Equal({40.0F, 2}, {c.bAlan, c.bBHAToprak})

        ' The same card again, as Form1 reuses its default instance: Load fills the boxes anew.
        Goster(c, Sub()
                      ' The box shows 40 again, not the cancelled 99, because Load refilled it
                      ' from the fields.
                      Assert.Equal("40", c.frmAlan.Text)
                      c.frmAlan.Text = "1" : c.frmCevre.Text = "2" : c.frmCparapet.Text = "3" : c.frmHParapet.Text = "4"
                      c.frmCkorkuluk.Text = "5" : c.frmHkorkuluk.Text = "6" : c.frmHtoprak.Text = "7" : c.frmBHAToprak.Text = "8"
                      c.frmHcakil.Text = "9" : c.frmBHACakil.Text = "10" : c.frmHdolgu.Text = "11" : c.frmAdolgu.Text = "12"
                      c.OK_Button.PerformClick()
                  End Sub)
        Assert.Equal({1.0F, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12},
                     {c.bAlan, c.bCevre, c.bCparapet, c.bHParapet, c.bCkorkuluk, c.bHkorkuluk, c.bHtoprak, c.bBHAToprak, c.bHcakil, c.bBHACakil, c.bHdolgu, c.bAdolgu})
    End Sub

    <Fact>
    Public Sub IsKalemCard_ListsItsClassAndClass2_PicksAddsAndRemovesEntries()
        ' A fresh database holds only the shipped script's rows, so the name lists are exactly
        ' those plus the rows added here.
        DatabaseTests.YeniVeritabani()
        ' The second and third arguments are the class and class2 the card filters on: Boya has no
        ' class2, Çim has bc, Şap is another class.
        Dim Boya As Long = AddIsKalem("Boya", "oda", Nothing)
        Dim Cim As Long = AddIsKalem("Çim", "oda", "bc")
        AddIsKalem("Şap", "kat", Nothing)

        ' Garden item: only oda/bc rows; picking one gives its ID. CallingFor2 is cleared on close.
        Dim c As New IsKalemCard With {.SelectedName = "Yeni İş Kalemi", .CallingFor = "oda", .CallingFor2 = "bc"}
        Goster(c, Sub()
                      Assert.Contains("Çim", c.frmAdi.Items.Cast(Of String))
                      Assert.DoesNotContain("Boya", c.frmAdi.Items.Cast(Of String))
                      Assert.DoesNotContain("Şap", c.frmAdi.Items.Cast(Of String))
                      c.frmAdi.Text = "Çim"
                      c.OK_Button.PerformClick()
                  End Sub)
        ' Picking a listed name gives back the ID AddIsKalem returned for that row, not a new one.
        Assert.Equal({Cim, "Çim"}, {c.SelectedID, c.SelectedName})
        Assert.Null(c.CallingFor2)

        ' A typed name becomes a new oda row; Listeden Sil drops the picked one.
        c.SelectedName = "Boya"
        Goster(c, Sub()
                      Assert.Contains("Boya", c.frmAdi.Items.Cast(Of String))
                      c.Sil_Button.PerformClick()
                      Assert.DoesNotContain("Boya", c.frmAdi.Items.Cast(Of String))
                      c.frmAdi.Text = "Sıva"
                      c.OK_Button.PerformClick()
                  End Sub)
        Assert.Contains("Sıva", IsKalemNAMELIST("oda").Cast(Of String))
        Assert.Equal({IsKalemIDbyName("Sıva"), "Sıva"}, {c.SelectedID, c.SelectedName})
        ' Sıva, typed and not in the list, was inserted, so SelectedID is a real new row's ID; the
        ' deleted Boya now looks up as 0.
        Assert.NotEqual(0L, c.SelectedID)
        Assert.Equal(0L, IsKalemIDbyName("Boya"))
    End Sub

    <Fact>
    Public Sub IsKalemCard_Cancel_GivesBackTheIdOfTheNameItWasGiven()
        DatabaseTests.YeniVeritabani()
        Dim Boya As Long = AddIsKalem("Boya", "oda", Nothing)
        ' SelectedID starts at a number no row has; after Cancel it is Boya's real ID, found from
        ' SelectedName, and the typed Çim is dropped.
        Dim c As New IsKalemCard With {.SelectedName = "Boya", .SelectedID = 12345, .CallingFor = "oda"}
        Goster(c, Sub()
                      c.frmAdi.Text = "Çim"
                      c.Cancel_Button.PerformClick()
                  End Sub)
        Assert.Equal({Boya, "Boya"}, {c.SelectedID, c.SelectedName})
    End Sub

    <Fact>
    Public Sub KabaIsKalemCard_Level1ListsKabains_Level2TheParentsKabains2Rows()
        DatabaseTests.YeniVeritabani()
        ' AddKabaINS returns the new row's ID, which AddKabaINS2 then takes as the parent.
        Dim Temel As Long = AddKabaINS("Temel")
        AddKabaINS("Çatı")
        Dim Beton As Long = AddKabaINS2(Temel, "Beton")
        AddKabaINS2(AddKabaINS("Duvar"), "Tuğla")

        Dim c1 As New KabaIsKalemCard("Yeni İş", 0) With {.KabaInsaatLevel = 1}
        Goster(c1, Sub()
                       ' Level 1 lists the shipped Hafriyat and Temel İşleri beside the three
                       ' added rows, in name order rather than the order they were added; Tuğla, a
                       ' level-2 row, is absent.
                       Assert.Equal({"Çatı", "Duvar", "Hafriyat", "Temel", "Temel İşleri"}, c1.frmAdi.Items.Cast(Of String).ToArray)
                       c1.frmAdi.Text = "Temel"
                       c1.OK_Button.PerformClick()
                   End Sub)
        Assert.Equal({Temel, "Temel"}, {c1.SelectedID, c1.SelectedName})

        ' The third constructor argument is the parent ID, so level 2 lists only Temel's rows:
        ' Beton, not Duvar's Tuğla.
        Dim c2 As New KabaIsKalemCard("Yeni İş Kalemi", 0, Temel) With {.KabaInsaatLevel = 2}
        Goster(c2, Sub()
                       Assert.Equal({"Beton"}, c2.frmAdi.Items.Cast(Of String).ToArray)
                       c2.frmAdi.Text = "Kalıp"
                       c2.OK_Button.PerformClick()
                   End Sub)
        ' Kalıp, typed and not listed, is stored under Temel after Beton, and SelectedID is the ID
        ' at index 1, the new row's.
        Assert.Equal({"Beton", "Kalıp"}, DBKabaINS2_NAMELIST(Temel).Cast(Of String).ToArray)
        Assert.Equal(DBKabaINS2_IDLIST(Temel)(1), c2.SelectedID)
        Assert.NotEqual(Beton, c2.SelectedID)
    End Sub

    <Fact>
    Public Sub BuzBoruSil_DeletesTheSelectedPipeWorkItemAndRedrawsTheTree()
        ProjeFunc.NewProje()
        MyProje.AddKaba(New KabaInsaat("Temel"))
        MyProje.KabaInsaati(1).AddSubIs(New KabaInsaatIsı("Altyapı"))
        With MyProje.KabaInsaati(1).KabaInsIsı(1)
            .AddIskalem(New IsKalem("Büz Boru Döşenmesi"))
            .IsKalemi(1).BuzBorusu = {New BuzBoru With {.Capi = "30", .Adet = 4}}
            .IsKalemi(1).BuzBoruAdet = 1
            .AddIskalem(New IsKalem("Hafriyat"))
        End With
        ' The menu command works from the selected node, so the tree is rebuilt from MyProje
        ' before a node is picked.
        RefreshTreeView()

        ' RefreshTreeView fills the tree of this default instance, which is why the test reads
        ' this one and does not build a new Form1.
        Dim F1 As Form1 = Global.selvelio.My.MyProject.Forms.Form1
        ' The keys follow MyProje's indices: Z1 is KabaInsaati(1), X1 its KabaInsIsı(1), C1 that
        ' item's IsKalemi(1), the pipe item.
        F1.TreeView1.SelectedNode = F1.TreeView1.Nodes("P").Nodes("Z1").Nodes("X1").Nodes("C1")
        F1.BuzBoruSil.PerformClick()

        With MyProje.KabaInsaati(1).KabaInsIsı(1)
            Assert.Equal(1L, .IsKalemAdet)
            Assert.Equal("Hafriyat", .IsKalemi(1).Name)
        End With
        Assert.Equal({"Hafriyat"}, F1.TreeView1.Nodes("P").Nodes("Z1").Nodes("X1").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
        ' UndoProje still holds both items, the state before the delete.
        Assert.Equal(2L, UndoProje.KabaInsaati(1).KabaInsIsı(1).IsKalemAdet)
    End Sub

    <Fact>
    Public Sub IsKalemCard_OnAFlat_ListsBekspenser_WhichTakesAMachineInsteadOfASubItem()
        DatabaseTests.YeniVeritabani()
        ' CallingFor daire with no class2 lists the flat's work items.
        Dim c As New IsKalemCard With {.SelectedName = "Yeni İş Kalemi", .CallingFor = "daire", .CallingFor2 = Nothing}
        Goster(c, Sub()
                      Assert.Contains("BEKSPENSER", c.frmAdi.Items.Cast(Of String))
                      c.frmAdi.Text = "BEKSPENSER"
                      c.OK_Button.PerformClick()
                  End Sub)

        ProjeFunc.NewProje()
        MyProje.AddBlok(New Blok("A"))
        MyProje.Bloku(1).AddDaire(New Daire("Yeni Daire", "normal"))
        ' The picked name and ID become a flat's work item, so the command below acts on the
        ' catalogue row just chosen.
        MyProje.Bloku(1).Dairesi(1).AddIskalem(New IsKalem(c.SelectedName) With {.ID = c.SelectedID})
        RefreshTreeView()
        Dim F1 As Form1 = Global.selvelio.My.MyProject.Forms.Form1
        F1.TreeView1.SelectedNode = F1.TreeView1.Nodes("P").Nodes("B1").Nodes("D1").Nodes("ID1")
        F1.AltIsKalemiEkle.PerformClick()

        With MyProje.Bloku(1).Dairesi(1).IsKalemi(1)
            ' One machine and no sub-item: on this row the add-sub-item command adds a machine
            ' instead.
            Assert.Equal({1L, 0L}, {.IsMakineAdet, .AltIsKalemAdet})
        End With
    End Sub

    <Fact>
    Public Sub AltIsKalemCard_AutoCalc_GivesBlokajMalzemesiFromTheFoundationCard()
        DatabaseTests.YeniVeritabani()
        ' Both IDs are looked up by name among the shipped rows, so the test does not rely on the
        ' numbers the script gives them.
        Dim Temel As Long = DBKabaINS_IDLIST()(DBKabaINS_NAMELIST().IndexOf("Temel İşleri"))
        Dim Blokaj As Long = DBKabaINS2_IDLIST(Temel)(DBKabaINS2_NAMELIST(Temel).IndexOf("Blokaj Malzemesi"))
        ProjeFunc.NewProje()
        MyProje.AddKaba(New KabaInsaat("Temel") With {.TemelAlan = 120, .BlokajKalinlik = 0.15})
        MyProje.KabaInsaati(1).AddSubIs(New KabaInsaatIsı("Temel"))
        MyProje.KabaInsaati(1).KabaInsIsı(1).AddIskalem(New IsKalem("Blokaj Malzemesi") With {.ID = Blokaj})

        Dim c As New AltIsKalemCard With {.KabaInsaatmi = True, .MyParentIsKalemID = Blokaj, .MyKabaNo = 1, .MyKabaINSNo = 1, .MyKabaINS2No = 1,
                                          .SelectedName = "Yeni Alt İş Kalemi"}
        Goster(c, Sub()
                      c.frmAdi.Text = "Blokaj Malzemesi"
                      ' Worked: TemelAlan 120 × BlokajKalinlik 0,15 = 18, which the
                      ' auto-calculation writes into frmDeger and OK returns in m3.
                      c.AutoCalcBut.PerformClick()
                      Assert.Equal("18", c.frmDeger.Text)
                      c.OK_Button.PerformClick()
                  End Sub)
        Assert.Equal({18.0F}, {c.SelectedValue})
        Assert.Equal("m3", c.SelectedBirim)
    End Sub

    ' Tümünü Hesapla on a room, with the room's work items as the catalogue ships them: the wall
    ' takes Çevre × hb less the door's width × hk, the ceiling takes Alan.
    <Fact>
    Public Sub OdaTumunuHesapla_GivesTheWallLessTheDoorAndTheCeiling_FromTheShippedCatalogue()
        DatabaseTests.YeniVeritabani()
        Dim Adlar As ArrayList = IsKalemNAMELIST("oda", Nothing)
        Dim IDs As ArrayList = IsKalemIDLIST("oda", Nothing)
        Dim Kapi As Long = IDs(Adlar.IndexOf("Kapı"))
        Dim Boya As Long = IDs(Adlar.IndexOf("Alçıpan/Boya"))
        Dim KapiAlt() As Long = Nothing
        ' KapiAlt is filled through the argument; its first entry is the door's sub-item, given
        ' Deger 1 as the door width.
        SubIsKalemiIDByIsKalemiID(Kapi, KapiAlt)
        ProjeFunc.NewProje()
        MyProje.AddBlok(New Blok("A"))
        MyProje.Bloku(1).AddDaire(New Daire("Yeni Daire", "normal"))
        MyProje.Bloku(1).Dairesi(1).AddKat(New Kat("1. Kat", 1))
        MyProje.Bloku(1).Dairesi(1).Kati(1).AddOda(New Oda("Salon") With {.Alan = 20, .Cevre = 18, .ha = 3.03, .hk = 2})
        With MyProje.Bloku(1).Dairesi(1).Kati(1).Odasi(1)
            .AddIskalem(New IsKalem("Kapı") With {.ID = Kapi})
            .IsKalemi(1).AddSubIskalem(New SubIsKalem(SubIsKalemNameByID(KapiAlt(0))) With {.ID = KapiAlt(0), .Deger = 1})
            .AddIskalem(New IsKalem("Alçıpan/Boya") With {.ID = Boya})
            .IsKalemi(2).AddSubIskalem(New SubIsKalem("Alçıpan/Boya Duvarı"))
            .IsKalemi(2).AddSubIskalem(New SubIsKalem("Alçıpan/Boya Tavanı"))
        End With
        RefreshTreeView()
        Dim F1 As Form1 = Global.selvelio.My.MyProject.Forms.Form1
        F1.TreeView1.SelectedNode = F1.TreeView1.Nodes("P").Nodes("B1").Nodes("D1").Nodes("K1").Nodes("O1")
        F1.OdaAllCalcMenuItem.PerformClick()

        With MyProje.Bloku(1).Dairesi(1).Kati(1).Odasi(1).IsKalemi(2)
            ' The ceiling takes the room's Alan, 20; the wall has the door's 1 × hk 2 taken off.
            Assert.Equal({52.0F, 20.0F}, {.AltIsKalemi(1).Deger, .AltIsKalemi(2).Deger})
        End With
    End Sub

    ' A hall's door, picked from the shipped catalogue, comes off its wall: 18 × 3 − 1 × (2,1 + 0,06);
    ' its block door (1,5 wide, 2 high) takes 3 more off the wall and its width once off the
    ' skirting: 18 − 1 − 1,5.
    <Fact>
    Public Sub DaireTumunuHesapla_GivesTheHallWallAndSkirtingLessItsDoors_FromTheShippedCatalogue()
        DatabaseTests.YeniVeritabani()
        Dim Adlar As ArrayList = IsKalemNAMELIST("daire", "ah")
        Dim IDs As ArrayList = IsKalemIDLIST("daire", "ah")
        Dim Kapi As Long = IDs(Adlar.IndexOf("Kapı"))
        Dim Siva As Long = IDs(Adlar.IndexOf("Apartman Holü Alçı Sıva"))
        Dim BlokKapisi As Long = IDs(Adlar.IndexOf("Blok Kapısı"))
        Dim Zemin As Long = IDs(Adlar.IndexOf("Apartman Holü Zemin"))
        Dim KapiAlt() As Long = Nothing
        SubIsKalemiIDByIsKalemiID(Kapi, KapiAlt)
        ProjeFunc.NewProje()
        MyProje.AddBlok(New Blok("A"))
        MyProje.Bloku(1).AddDaire(New Daire("Apartman Holü", "ah"))
        With MyProje.Bloku(1).Dairesi(1)
            ' These feed the worked figure above: Çevre 18, ha 3, and hk 2,1 plus hs 0,06 as the
            ' height taken off for the door.
            .AHCard.Cevre = 18 : .AHCard.ha = 3 : .AHCard.hk = 2.1 : .AHCard.hs = 0.06
            .AddIskalem(New IsKalem("Kapı") With {.ID = Kapi})
            .IsKalemi(1).AddSubIskalem(New SubIsKalem(SubIsKalemNameByID(KapiAlt(0))) With {.ID = KapiAlt(0), .Deger = 1})
            .AddIskalem(New IsKalem("Apartman Holü Alçı Sıva") With {.ID = Siva})
            .IsKalemi(2).AddSubIskalem(New SubIsKalem("Apartman Holü Kaba Alçı Sıva Duvar"))
            .AddIskalem(New IsKalem("Blok Kapısı") With {.ID = BlokKapisi})
            .IsKalemi(3).AddSubIskalem(New SubIsKalem("Blok Kapısı Genişlik") With {.ID = 204, .Deger = 1.5})
            .IsKalemi(3).AddSubIskalem(New SubIsKalem("Blok Kapısı Yükseklik") With {.ID = 205, .Deger = 2})
            .AddIskalem(New IsKalem("Apartman Holü Zemin") With {.ID = Zemin})
            .IsKalemi(4).AddSubIskalem(New SubIsKalem("Apartman Holü Süpürgelik"))
        End With
        RefreshTreeView()
        Dim F1 As Form1 = Global.selvelio.My.MyProject.Forms.Form1
        F1.TreeView1.SelectedNode = F1.TreeView1.Nodes("P").Nodes("B1").Nodes("D1")
        F1.Daire2AllCalcMenuItem.PerformClick()

        ' Worked: 54 − 2,16 = 51,84 for the hall door, less 1,5 × 2 = 3 for the block door, gives
        ' 48,84; the last argument compares to three decimal places.
        Assert.Equal(48.84, MyProje.Bloku(1).Dairesi(1).IsKalemi(2).AltIsKalemi(1).Deger, 3)
        ' Worked: 18 − 1 for the hall door − 1,5 for the block door = 15,5.
        Assert.Equal(15.5, MyProje.Bloku(1).Dairesi(1).IsKalemi(4).AltIsKalemi(1).Deger, 3)
    End Sub

    ' Cancel in the rename prompt keeps the block's name; OK takes the typed one.
    <Fact>
    Public Sub BlokRename_CancelKeepsTheName_OkTakesTheTypedOne()
        ProjeFunc.NewProje()
        MyProje.AddBlok(New Blok("A Blok"))
        RefreshTreeView()
        Dim F1 As Form1 = Global.selvelio.My.MyProject.Forms.Form1
        ' Cancel is tried first on the same block, so the name must still be A Blok when OK is
        ' tried.
        For Each Tamam As Boolean In {False, True}
            F1.TreeView1.SelectedNode = F1.TreeView1.Nodes("P").Nodes("B1")
            ' The prompt is modal, so a timer finds it by its title among the open forms and
            ' answers it; setting DialogResult on a modal form closes it and lets PerformClick
            ' return.
            Dim t As New System.Windows.Forms.Timer With {.Interval = 20}
            AddHandler t.Tick, Sub()
                                   ' ToArray takes a copy of the matches before any prompt is
                                   ' answered and closes.
                                   For Each Soru As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.Text = "Ad Değiştir").ToArray
                                       t.Stop()
                                       Soru.Controls.OfType(Of TextBox).First.Text = "B Blok"
                                       Soru.DialogResult = If(Tamam, DialogResult.OK, DialogResult.Cancel)
                                   Next
                               End Sub
            t.Start()
            F1.BlokRenameMenuItem.PerformClick()
            t.Dispose()
            Assert.Equal(If(Tamam, "B Blok", "A Blok"), MyProje.Bloku(1).Name)
        Next
    End Sub

    ' A garden's node shows "BAHÇE [x1]"; İş Kalemini Değiştir on its work item lists the garden rows.
    <Fact>
    Public Sub IsKalemiRename_OnAGardensWorkItem_PicksFromTheGardenRows()
        DatabaseTests.YeniVeritabani()
        ProjeFunc.NewProje()
        MyProje.AddBlok(New Blok("A"))
        MyProje.Bloku(1).AddDaire(New Daire("Yeni Daire", "normal"))
        MyProje.Bloku(1).Dairesi(1).AddKat(New Kat("1. Kat", 1))
        MyProje.Bloku(1).Dairesi(1).Kati(1).AddOda(New Oda("BAHÇE"))
        MyProje.Bloku(1).Dairesi(1).Kati(1).Odasi(1).AddIskalem(New IsKalem("Yeni İş Kalemi"))
        RefreshTreeView()
        Dim F1 As Form1 = Global.selvelio.My.MyProject.Forms.Form1
        F1.TreeView1.SelectedNode = F1.TreeView1.Nodes("P").Nodes("B1").Nodes("D1").Nodes("K1").Nodes("O1").Nodes("I1")
        ' Goster waits on this instance becoming visible, so the rename command must show the
        ' default IsKalemCard; passing its PerformClick as Acan opens the card the way the program
        ' does.
        Dim c As IsKalemCard = Global.selvelio.My.MyProject.Forms.IsKalemCard
        Goster(c, Sub()
                      c.frmAdi.Text = "Bahçe Toprağı"
                      c.OK_Button.PerformClick()
                  End Sub, AddressOf F1.IsKalemiRename.PerformClick)

        ' The stored ID must be the oda/bc row's, so a BAHÇE room's work item is renamed from the
        ' garden rows.
        Assert.Equal(IsKalemIDLIST("oda", "bc")(IsKalemNAMELIST("oda", "bc").IndexOf("Bahçe Toprağı")),
                     MyProje.Bloku(1).Dairesi(1).Kati(1).Odasi(1).IsKalemi(1).ID)
    End Sub

    ' Mono's FontDialog disposes its Font when the choice changes: the sample box keeps a copy.
    <Fact>
    Public Sub OptionsCard_SampleBoxHasItsOwnCopyOfTheDialogsFont()
        Dim c As New OptionsCard
        Goster(c, Sub()
                      ' NotSame checks reference identity: the sample box needs a separate Font
                      ' object, not the dialog's own.
                      Assert.NotSame(c.FontDialog1.Font, c.frmFont1Disp.Font)
                      c.ButClose.PerformClick()
                  End Sub)
    End Sub

    ' The colour dialog is shared: Cancel on one row must not give it the colour picked last.
    <Fact>
    Public Sub OptionsCard_CancelledColourLeavesTheRowAsItWas()
        Dim c As New OptionsCard
        ' Shown modelessly, so the form stays open while the colour button is pressed from
        ' outside.
        c.Show()
        Dim Renk As Drawing.Color = c.KArkaDisp.BackColor
        ' Yellow plays the colour left in the shared dialog by an earlier pick; the cancelled row
        ' must not take it.
        c.ColorDialog1.Color = Drawing.Color.Yellow
        MDIMainTests.AcilanlariKapat(AddressOf c.KArkaSec.PerformClick)
        Assert.Equal(Renk, c.KArkaDisp.BackColor)
        ' Dispose, as nothing else closes a form shown this way.
        c.Dispose()
    End Sub

    ' Under Turkish "." groups thousands; the default thickness must still be 0,5. A typed whole
    ' sleeve count stays as typed.
    <Fact>
    Public Sub BuzBoruCard_DefaultThicknessUnderTurkish_GivesSixPipesFrom10To7()
        ' The culture is switched around Goster by hand and put back in Finally, even if an
        ' assertion throws.
        Dim Eski As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("tr-TR")
        Try
            Dim c As New BuzBoruCard
            Goster(c, Sub()
                          c.SatirEkle.PerformClick()
                          c.Grid1(1, 0).Value = 10
                          c.Grid1.CurrentCell = c.Grid1(2, 0)
                          ' Columns 2 and 6 are typed through the editing control, so their text
                          ' goes through the grid's own parsing as a user's typing would.
                          c.Grid1.BeginEdit(True)
                          c.Grid1.EditingControl.Text = "7"
                          c.Grid1.EndEdit()
                          c.Grid1.CurrentCell = c.Grid1(6, 0)
                          c.Grid1.BeginEdit(True)
                          c.Grid1.EditingControl.Text = "4"
                          c.Grid1.EndEdit()
                          c.OK_Button.PerformClick()
                      End Sub)
            Assert.Equal(0.5F, c.SelBuzBoru(0).Thickness)
            Assert.Equal(6, c.SelBuzBoru(0).Adet)
            ' The typed 4 comes back unchanged as Manson, so a whole number is not rescaled under
            ' the culture.
            Assert.Equal(4, c.SelBuzBoru(0).Manson)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Eski
        End Try
    End Sub
End Class
