Imports System.Linq

Public Class MaliyetTests

    ''' <summary>
    ''' Single throws unless exactly one row carries the description, so each lookup also checks
    ''' that equal items were merged into a single row.
    ''' </summary>
    Private Shared Function Satir(ByVal pRows() As MaliyetSatiriType, ByVal pIsTanim As String) As MaliyetSatiriType
        Return pRows.Single(Function(r) r.IsTanim = pIsTanim)
    End Function

    Private Shared Function Alt(ByVal pName As String, ByVal pDeger As Single, ByVal pBirim As String) As SubIsKalem
        Return New SubIsKalem(pName) With {.Deger = pDeger, .Birim = pBirim}
    End Function

    <Fact>
    Public Sub InceMaliyet_MergesRoomSubItemsAndBricksScaledByEveryLevel()
        ' NewProje replaces the global project, so nothing from another test's tree ends up in the
        ' totals.
        ProjeFunc.NewProje()
        MyProje.AddBlok(New Blok("A Blok"))
        MyProje.Bloku(1).ScaleFactor = 2
        MyProje.Bloku(1).AddDaire(New Daire("Daire 1", "normal"))
        With MyProje.Bloku(1).Dairesi(1)
            ' Block factor 2 times flat factor 3 makes every quantity below count six times.
            .ScaleFactor = 3
            .AddTugla(New Tugla("Tuğla 19") With {.CimentoDeger = 1.5, .KumDeger = 4, .SuDeger = 2, .Adet = 100})
            .AddTugla(New Tugla("Tuğla 13.5") With {.CimentoDeger = 0.5, .KumDeger = 1, .SuDeger = 1, .Adet = 50})
            .AddKat(New Kat("1. Kat", 1))
            .Kati(1).AddOda(New Oda("Salon"))
            .Kati(1).AddOda(New Oda("Yatak Odası"))
            .Kati(1).Odasi(1).AddIskalem(New IsKalem("Boya") With {.ID = 20})
            Dim Boya As SubIsKalem = Alt("Plastik Boya", 30, "m2")
            ' Minha(1) is subtracted from the sub-item's value, so 30 - 5 leaves 25 for this room.
            Boya.Minha(1) = 5
            .Kati(1).Odasi(1).IsKalemi(1).AddSubIskalem(Boya)
            .Kati(1).Odasi(1).IsKalemi(1).AddSubIskalem(Alt("Astar", 10, "m2"))
            ' The second room has the same work item (ID 20) and the same sub-item name, so its 12
            ' m2 must merge into the first room's row.
            .Kati(1).Odasi(2).AddIskalem(New IsKalem("Boya") With {.ID = 20})
            .Kati(1).Odasi(2).IsKalemi(1).AddSubIskalem(Alt("Plastik Boya", 12, "m2"))
        End With

        Dim Rows() As MaliyetSatiriType = MyProje.Auto_InceMaliyet()

        ' The header row comes first and the -66 total row last, which leaves six merged item rows
        ' between them.
        Assert.Equal(8, Rows.Length)
        Assert.Equal("PROJE GENEL", Rows(0).IsTanim)
        Assert.Equal(-66, Rows(7).ID)
        ' (30 - 5 + 12) * blok 2 * daire 3
        Assert.Equal(222.0F, Satir(Rows, "Boya Plastik Boya").Miktar)
        Assert.Equal(60.0F, Satir(Rows, "Boya Astar").Miktar)
        ' (100 + 50) * 6 and (1.5 + 0.5) * 6
        Assert.Equal(900.0F, Satir(Rows, "Sarfiyat Malzemeleri Tuğla").Miktar)
        Assert.Equal(12.0F, Satir(Rows, "Sarfiyat Malzemeleri Çimento").Miktar)

        ' When the block is asked directly, its own factor still applies, so the bricks stay at
        ' 150 * 6 = 900.
        Dim BlokRows() As MaliyetSatiriType = MyProje.Bloku(1).Auto_InceMaliyet()
        Assert.Equal(900.0F, Satir(BlokRows, "Sarfiyat Malzemeleri Tuğla").Miktar)
        ' Sand is summed like cement: (4 + 1) * 6 = 30.
        Assert.Equal(30.0F, Satir(BlokRows, "Sarfiyat Malzemeleri Kaba Kum").Miktar)
    End Sub

    ''' <summary>
    ''' Two rough-construction parts: Temel x2 with works Hafriyat and Temel Betonu, Bodrum x1 with
    ''' one work. Both hold an excavator with fuel and repair, concrete and transport.
    ''' </summary>
    Private Shared Sub KabaProjeKur()
        ProjeFunc.NewProje()
        MyProje.AddKaba(New KabaInsaat("Temel"))
        MyProje.AddKaba(New KabaInsaat("Bodrum"))
        ' Only Temel is scaled. Bodrum's quantities enter the project totals once, as in 10 * 2 +
        ' 5 = 25 excavator hours.
        MyProje.KabaInsaati(1).ScaleFactor = 2

        MyProje.KabaInsaati(1).AddSubIs(New KabaInsaatIsı("Hafriyat", 1))
        With MyProje.KabaInsaati(1).KabaInsIsı(1)
            .AddIskalem(New IsKalem("Kazı") With {.ID = 16})
            ' Fuel 50 and TamiratBakim add two rows after the machine. Scaled by 2, they come out
            ' as 100 fuel and 2 repair.
            .IsKalemi(1).AddIsMakine(New IsMakine("Ekskavatör") With {.Deger = 10, .Birim = "saat", .Mazot = 50, .TamiratBakim = True})
            .AddIskalem(New IsKalem("Toprak Nakli") With {.ID = 15})
            ' The truck row counts Sefer, not Hacim: 8 trips * 2 = 16.
            .IsKalemi(2).AddKamyonu(New Kamyon("Damperli") With {.Sefer = 8, .Hacim = 10})
            .AddIskalem(New IsKalem("Beton") With {.ID = 5})
            .IsKalemi(3).AddSubIskalem(Alt("C25 Beton", 5, "m3"))
            ' Transport is set per work, not per item. Sefer 4 * 2 = 8 here, and with Bodrum's 3
            ' the project gives 11.
            .Nakliye = {New NakliyeType With {.IsKalemAdi = "Hafriyat", .AracTipi = "Kamyon", .Sefer = 4}}
        End With
        MyProje.KabaInsaati(1).AddSubIs(New KabaInsaatIsı("Temel Betonu", 2))
        With MyProje.KabaInsaati(1).KabaInsIsı(2)
            .AddIskalem(New IsKalem("Beton") With {.ID = 5})
            Dim C25 As SubIsKalem = Alt("C25 Beton", 20, "m3")
            ' 20 - 2 = 18 m3 here, merged with Hafriyat's 5 m3 under the same Beton row.
            C25.Minha(1) = 2
            .IsKalemi(1).AddSubIskalem(C25)
        End With

        MyProje.KabaInsaati(2).AddSubIs(New KabaInsaatIsı("Bodrum Kazısı", 1))
        With MyProje.KabaInsaati(2).KabaInsIsı(1)
            .AddIskalem(New IsKalem("Kazı") With {.ID = 16})
            .IsKalemi(1).AddIsMakine(New IsMakine("Ekskavatör") With {.Deger = 5, .Birim = "saat", .Mazot = 20, .TamiratBakim = True})
            .AddIskalem(New IsKalem("Beton") With {.ID = 5})
            .IsKalemi(2).AddSubIskalem(Alt("C25 Beton", 7, "m3"))
            .AddIskalem(New IsKalem("Büz Boru Döşeme") With {.ID = 30})
            .IsKalemi(3).BuzBorusu = {New BuzBoru With {.Capi = "60", .Adet = 12, .Manson = 3, .Conta = 7}}
            ' The pipe count is kept beside the array by hand and set equal to its length.
            .IsKalemi(3).BuzBoruAdet = .IsKalemi(3).BuzBorusu.Length
            .Nakliye = {New NakliyeType With {.IsKalemAdi = "Hafriyat", .AracTipi = "Kamyon", .Sefer = 3}}
        End With
    End Sub

    <Fact>
    Public Sub KabaInsaat_KabaMaliyet_MergesItsWorksAndScalesByItsFactor()
        KabaProjeKur()

        Dim Rows() As MaliyetSatiriType = MyProje.KabaInsaati(1).Auto_KabaMaliyet()

        Assert.Equal(8, Rows.Length)
        ' ID -10 marks a section header. For a single part, it names the part and shows its factor
        ' as [x2].
        Assert.Equal(-10, Rows(0).ID)
        Assert.Equal("Kaba İnşaat:Temel [x2]", Rows(0).IsTanim)
        Assert.Equal(-66, Rows(7).ID)
        Assert.Equal("TOPLAM", Rows(7).IsTanim)
        ' Machine row, then its fuel and repair rows right after it.
        Assert.Equal("Kazı Ekskavatör", Rows(1).IsTanim)
        Assert.Equal(20.0F, Rows(1).Miktar)
        ' The fuel and repair rows carry IDs -700 and -701 and must follow their machine row
        ' directly.
        Assert.Equal({-700L, -701L}, {Rows(2).ID, Rows(3).ID})
        Assert.Equal(100.0F, Rows(2).Miktar)
        Assert.Equal(2.0F, Rows(3).Miktar)
        Assert.Equal(16.0F, Satir(Rows, "Toprak Nakli Damperli").Miktar)
        ' (5 + 20 - 2) * 2, merged across the two works
        Assert.Equal(46.0F, Satir(Rows, "Beton C25 Beton").Miktar)
        Assert.Equal(8.0F, Satir(Rows, "Nakliye : Kamyon").Miktar)
    End Sub

    <Fact>
    Public Sub Proje_KabaMaliyet_MergesAllPartsIntoOneGeneralSection()
        KabaProjeKur()

        Dim Rows() As MaliyetSatiriType = MyProje.Auto_KabaMaliyet()

        ' Bodrum's machine, concrete and transport merge into existing rows, so the three rows
        ' beyond one part's eight come from its pipe item.
        Assert.Equal(11, Rows.Length)
        Assert.Equal(-10, Rows(0).ID)
        Assert.Equal("PROJE GENEL", Rows(0).IsTanim)
        Assert.Equal(-66, Rows(10).ID)
        ' The fuel and repair rows are read by position right after the merged machine row: 50 * 2
        ' + 20 = 120 fuel and 2 + 1 = 3 repair, with 10 * 2 + 5 = 25 hours.
        Dim x As Integer = Array.FindIndex(Rows, Function(r) r.IsTanim = "Kazı Ekskavatör")
        Assert.Equal(25.0F, Rows(x).Miktar)
        Assert.Equal(120.0F, Rows(x + 1).Miktar)
        Assert.Equal(3.0F, Rows(x + 2).Miktar)
        ' Temel's 46 plus Bodrum's unscaled 7 m3.
        Assert.Equal(53.0F, Satir(Rows, "Beton C25 Beton").Miktar)
        Assert.Equal(11.0F, Satir(Rows, "Nakliye : Kamyon").Miktar)
        ' Pipe rows take their count from Adet and gaskets from Conta, each labelled with the
        ' diameter.
        Assert.Equal(12.0F, Satir(Rows, "Büz Boru Döşeme Büz 60").Miktar)
        Assert.Equal(7.0F, Satir(Rows, "Büz Boru Döşeme Conta 60").Miktar)
    End Sub

    ' Mono opens the editor of the current cell on a right click; the calculator's result must
    ' outlast the end of that edit, and the row's total must follow it.
    <Fact>
    Public Sub MGrid1_CalculatorOnTheCellBeingEdited_KeepsItsResult()
        ProjeFunc.NewProje()
        Dim f As New MaliyetForm
        f.Show()
        ' Ekle_But1 adds the one row edited below. Both factors are 1, so the row total should be
        ' 4 times the MalzemeBRM value.
        f.Ekle_But1.PerformClick()
        With f.MGrid1.Rows(0)
            .Cells("Miktar").Value = 4 : .Cells("MalzemeFCT").Value = 1 : .Cells("Kur1FCT").Value = 1
        End With
        f.MGrid1.ClearSelection()
        f.MGrid1.CurrentCell = f.MGrid1.Rows(0).Cells("MalzemeBRM")
        f.MGrid1.CurrentCell.Selected = True
        f.MGrid1.BeginEdit(True)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each c As TB_Calc In Application.OpenForms.OfType(Of TB_Calc).Where(Function(x) x.Visible).ToArray
                                   ' The timer is stopped before OK so the expression is entered
                                   ' only once.
                                   t.Stop()
                                   c.frmIfade.Text = "25+3"
                                   c.OK_Button.PerformClick()
                               Next
                           End Sub
        t.Start()
        ' The right-click handler is private, so it is invoked by reflection. The calculator it
        ' opens is driven by the timer ticks while this call is still running.
        GetType(MaliyetForm).GetMethod("MGrid1_MouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.MGrid1, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
        t.Dispose()
        ' Ending the edit afterwards must not bring back the editor's earlier value.
        f.MGrid1.EndEdit()
        Assert.Equal(28.0F, CSng(f.MGrid1.Rows(0).Cells("MalzemeBRM").Value))
        ' 25 + 3 = 28, times Miktar 4 with both factors at 1, gives 112.
        Assert.Equal(112.0F, CSng(f.MGrid1.Rows(0).Cells("Kur1Top").Value))
        f.Dispose()
    End Sub

    ' Closing compares the rows, not the arrays: unedited tables close with no question, an edited
    ' cell brings it, and closing the question (Cancel) keeps the form open.
    <Fact>
    Public Sub MaliyetForm_Close_AsksToSaveOnlyWhenATableWasEdited()
        ProjeFunc.NewProje()
        MyProje.InceMaliyet = {New MaliyetSatiriType With {.ID = 1, .IsTanim = "Boya", .Miktar = 30}}
        MyProje.KabaMaliyet = {New MaliyetSatiriType With {.ID = 2, .IsTanim = "Hafriyat", .Miktar = 5}}
        Dim f As New MaliyetForm
        f.Show()
        Assert.Empty(MDIMainTests.AcilanlariKapat(AddressOf f.Close))
        ' MaliyetFormClosed is a global flag that is true once the form has really closed.
        Assert.True(MaliyetFormClosed)

        f = New MaliyetForm
        f.Show()
        ' Changing Miktar from 30 to 31 is the one edit that should bring up the question.
        f.MGrid1.Rows(0).Cells("Miktar").Value = 31.0F
        Assert.Equal({"Maliyet Tablosu Kapat"}, MDIMainTests.AcilanlariKapat(AddressOf f.Close))
        Assert.False(MaliyetFormClosed)
        f.Dispose()
        ' The flag is global, so it is set back for the tests that follow.
        MaliyetFormClosed = True
    End Sub

    ' Rows picked in any order: A-Z leaves their Miktar ascending from the top down, Z-A descending.
    <Fact>
    Public Sub MGrid1_SortAZAndZA_OrderTheSelectedRowsFromTheTop_WhateverOrderTheyWerePickedIn()
        ProjeFunc.NewProje()
        ' Miktar is 30, 10, 20 in rows 0 to 2, so neither direction is already sorted.
        MyProje.InceMaliyet = {New MaliyetSatiriType With {.ID = 1, .Miktar = 30}, New MaliyetSatiriType With {.ID = 2, .Miktar = 10}, New MaliyetSatiriType With {.ID = 3, .Miktar = 20}}
        Dim f As New MaliyetForm
        f.Show()
        ' SelSorter picks the sort column by its header text.
        f.SelSorter.Text = f.MGrid1.Columns("Miktar").HeaderText
        For Each Dugme As ToolStripButton In {f.SortAZ_But1, f.SortZA_But1}
            f.MGrid1.ClearSelection()
            ' Selecting rows 1, 2, 0 checks that the sort follows row position, not selection
            ' order.
            For Each i As Integer In {1, 2, 0}
                f.MGrid1.Rows(i).Selected = True
            Next
            Dugme.PerformClick()
            Dim Miktarlar As Single() = (From i In {0, 1, 2} Select CSng(f.MGrid1.Rows(i).Cells("Miktar").Value)).ToArray
            ' The selected rows are reordered in place, so A-Z reads 10, 20, 30 from the top.
            Assert.Equal(If(Dugme Is f.SortAZ_But1, {10.0F, 20.0F, 30.0F}, {30.0F, 20.0F, 10.0F}), Miktarlar)
        Next
        f.Dispose()
    End Sub

End Class
