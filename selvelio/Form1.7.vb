' Menu click handlers that edit one element of the project model through a modal card dialog. Each
' handler first stores MyProje.Clone in UndoProje, then turns the selected TreeView node and its
' ancestors into indexes with NumberOfKey, walking up as many Parent levels as the element is
' deep. It copies the element's fields into a dialog, shows it modally, and writes the dialog's
' fields back, mostly without checking DialogResult. Most handlers then call RefreshTreeView so
' the tree shows new names. Any exception is caught and written to AddtoAppDebugger as source,
' stack trace and message lines, so an edit that fails partway can leave the model partly updated
' while UndoProje still holds the clone taken at entry.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "     Others"
    ''' <summary>
    ''' Edits a room four levels deep (block, daire, kat, room), choosing the garden card or the
    ''' room card by the room's stored name.
    ''' </summary>
    Private Sub OdaKarti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdaKarti.Click
        Try
            ' The snapshot is taken before any change so an undo can return to the state before
            ' this edit. Every handler in this file overwrites UndoProje, so it only ever holds
            ' the state before the latest edit.
            UndoProje = MyProje.Clone
            Dim mynode As TreeNode
            Dim SegmentNo, KatNo, daireNo, BlokNo As Long
            Dim ParentNodeName As String

            mynode = TreeView1.SelectedNode()
            ' Each index comes from a node's Name key, one Parent step per level. If the selected
            ' node sits fewer than four levels deep, a Parent is Nothing, and the resulting
            ' exception reaches the Catch before anything in MyProje changes.
            SegmentNo = NumberOfKey(mynode.Name)
            KatNo = NumberOfKey(mynode.Parent.Name)
            daireNo = NumberOfKey(mynode.Parent.Parent.Name)
            BlokNo = NumberOfKey(mynode.Parent.Parent.Parent.Name)
            ' The branch uses the name stored in the model, not the node's text.
            ParentNodeName = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).Name

            ' This is an exact, case-sensitive match on the stored name. Because the room branch
            ' writes .rName back into Name, renaming a room to exactly "BAHÇE" makes the next
            ' click on it open the garden card instead of the room card.
            If ParentNodeName = "BAHÇE" Then
                ' GardenCard is used here without creating a new instance, so it keeps its values
                ' between openings. All twelve b fields are reloaded from the model first, so no
                ' values from an earlier room carry over.
                With GardenCard
                    .bName = ParentNodeName
                    .bAlan = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Alan
                    .bCevre = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Cevre
                    .bCparapet = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Cparapet
                    .bHtoprak = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Htoprak
                    .bHcakil = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Hcakil
                    .bHkorkuluk = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Hkorkuluk
                    .bCkorkuluk = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Ckorkuluk
                    .bHdolgu = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Hdolgu
                    .bAdolgu = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Adolgu
                    .bBHACakil = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.BHACakil
                    .bBHAToprak = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.BHAToprak
                    .bHParapet = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.HParapet

                    ' ShowDialog blocks until the card closes. The copy-back below runs whatever
                    ' way the dialog was closed, so closing without accepting still writes the
                    ' card's current field values into the model.
                    .ShowDialog()

                    ' The garden branch writes back all twelve BCCard fields but not Name, so the
                    ' garden's name can't be changed from this card.
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Alan = .bAlan
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Cevre = .bCevre
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Cparapet = .bCparapet
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Htoprak = .bHtoprak
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Hcakil = .bHcakil
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Hkorkuluk = .bHkorkuluk
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Ckorkuluk = .bCkorkuluk
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Hdolgu = .bHdolgu
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.Adolgu = .bAdolgu
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.BHACakil = .bBHACakil
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.BHAToprak = .bBHAToprak
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).BCCard.HParapet = .bHParapet

                End With
            Else
                ' Every room that isn't named "BAHÇE" is edited through the shared RoomCard
                ' instance.
                With RoomCard
                    ' The room's values are read into these Single locals and then handed to the
                    ' card's r fields.
                    Dim yAlan, yCevre, Yha, Yhk, Yhd, Yhb, Yhs, Yhser, Yhsk As Single

                    yAlan = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).Alan
                    yCevre = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).Cevre
                    Yha = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).ha
                    Yhk = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hk
                    Yhd = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hd
                    ' hb is read as a call and shown in the card as rhb, but no write-back of rhb
                    ' follows, so changing it in the dialog doesn't reach the model.
                    Yhb = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hb()
                    Yhs = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hs
                    Yhser = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hser
                    Yhsk = MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hsk


                    .rName = ParentNodeName
                    .rAlan = yAlan
                    .rCevre = yCevre
                    .rha = Yha
                    .rhk = Yhk
                    .rhd = Yhd
                    .rhb = Yhb
                    .rhs = Yhs
                    .rhser = Yhser
                    .rSK = Yhsk
                    .ShowDialog()

                    ' Name is written back, so renaming here changes the text the tree shows after
                    ' RefreshTreeView and can also switch the branch taken on the next click.
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).Name = .rName
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).Alan = .rAlan
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).Cevre = .rCevre
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).ha = .rha
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hk = .rhk
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hd = .rhd
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hs = .rhs
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hser = .rhser
                    MyProje.Bloku(BlokNo).Dairesi(daireNo).Kati(KatNo).Odasi(SegmentNo).hsk = .rSK
                End With
            End If
            ' Rebuilding the tree happens only when no exception occurred, so the tree stays as it
            ' was after a failed edit.
            RefreshTreeView()
        Catch exc As Exception
            ' The log gets four lines: a header, then Source, StackTrace and Message, each
            ' indented.
            AddtoAppDebugger("Exception Raised")
            With exc
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Edits a daire node two levels deep. The parent node's key goes into KatNo, but it is used as
    ''' the block index in Bloku(KatNo).
    ''' </summary>
    Private Sub DKarti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DKarti.Click
        Try
            UndoProje = MyProje.Clone
            Dim mynode As TreeNode
            Dim segmentNo, KatNo As Long
            Dim DCCardname As DCCard
            Dim MSCardname As MSCard
            Dim AHCardname As AHCard

            ' The selected node must have a parent. Otherwise mynode.Parent is Nothing and the
            ' handler goes straight to the Catch.
            mynode = TreeView1.SelectedNode()
            segmentNo = NumberOfKey(mynode.Name)
            KatNo = NumberOfKey(mynode.Parent.Name)

            ' This handler has no RefreshTreeView call, so the tree isn't rebuilt after these
            ' edits.
            With MyProje.Bloku(KatNo).Dairesi(segmentNo)
                ' DaireType picks the card. Only the exact strings "dc" and "ms" match; any other
                ' value, an empty string included, opens the AHCard.
                Select Case .DaireType
                    Case "dc"

                        ' Besides the six stored DCCard values, the card also gets the block's
                        ' KatAdedi as input. A new dialog instance is built for each edit and
                        ' disposed after its values are read.
                        DCCardname = New DCCard(.DCCard.Alan, .DCCard.AlanMinha, .DCCard.Cevre, .DCCard.CevreMinha, _
                                        .DCCard.Yukseklik, .DCCard.CikmaTavanAlan, MyProje.Bloku(KatNo).KatAdedi())
                        DCCardname.ShowDialog()

                        ' All six values are copied back whatever the dialog's result was.
                        .DCCard.Alan = DCCardname.SelectedAlan
                        .DCCard.AlanMinha = DCCardname.SelectedAlanMinha
                        .DCCard.Cevre = DCCardname.SelectedCevre
                        .DCCard.CevreMinha = DCCardname.SelectedCevreMinha
                        .DCCard.Yukseklik = DCCardname.SelectedYukseklik
                        .DCCard.CikmaTavanAlan = DCCardname.SelectedCikmaTavanAlan
                        DCCardname.Dispose()
                    Case "ms"
                        ' The MS card is built from six stored values and returns them through
                        ' Selected properties of the same names.
                        MSCardname = New MSCard(.MSCard.Alan, .MSCard.Cevre, .MSCard.ha, .MSCard.hs, .MSCard.hk, .MSCard.sk)
                        MSCardname.ShowDialog()

                        .MSCard.Alan = MSCardname.SelectedAlan
                        .MSCard.Cevre = MSCardname.SelectedCevre
                        .MSCard.ha = MSCardname.SelectedHa
                        .MSCard.hs = MSCardname.SelectedHs
                        .MSCard.hk = MSCardname.SelectedHk
                        .MSCard.sk = MSCardname.SelectedSk
                        MSCardname.Dispose()
                    Case Else
                        ' The AH card's caption is the daire's name followed by " kartı". The six
                        ' values go in and come back the same way as in the MS branch.
                        AHCardname = New AHCard(.AHCard.Alan, .AHCard.Cevre, .AHCard.ha, .AHCard.hs, .AHCard.hk, .AHCard.sk)
                        AHCardname.Text = .Name & " kartı"
                        AHCardname.ShowDialog()

                        .AHCard.Alan = AHCardname.SelectedAlan
                        .AHCard.Cevre = AHCardname.SelectedCevre
                        .AHCard.ha = AHCardname.SelectedHa
                        .AHCard.hs = AHCardname.SelectedHs
                        .AHCard.hk = AHCardname.SelectedHk
                        .AHCard.sk = AHCardname.SelectedSk
                        AHCardname.Dispose()
                End Select

            End With
        Catch exc As Exception
            AddtoAppDebugger("Exception Raised")
            With exc
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Sets where a kat sits. The node is three levels deep, and the middle index (named KatNo)
    ''' selects the daire.
    ''' </summary>
    Private Sub KatYeriMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatYeriMenuItem.Click
        Try

            UndoProje = MyProje.Clone
            Dim mynode As TreeNode
            Dim SegmentNo, KatNo, BlokNo As Long

            mynode = TreeView1.SelectedNode()
            SegmentNo = NumberOfKey(mynode.Name)
            KatNo = NumberOfKey(mynode.Parent.Name)
            BlokNo = NumberOfKey(mynode.Parent.Parent.Name)

            With KatYeri
                ' Name and the daire's KatAdet are given to the dialog only as context. The only
                ' value written back is SelectedYer.
                .SelectedName = MyProje.Bloku(BlokNo).Dairesi(KatNo).Kati(SegmentNo).Name
                .SelectedYer = MyProje.Bloku(BlokNo).Dairesi(KatNo).Kati(SegmentNo).KatYeri
                .SelectedKatAdet = MyProje.Bloku(BlokNo).Dairesi(KatNo).KatAdet
                .ShowDialog()

                ' The new KatYeri is stored whatever the dialog's result was, and the tree is
                ' rebuilt straight after, still inside the With block.
                MyProje.Bloku(BlokNo).Dairesi(KatNo).Kati(SegmentNo).KatYeri = .SelectedYer
                RefreshTreeView()
            End With

        Catch exc As Exception
            AddtoAppDebugger("Exception Raised")
            With exc
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Renames a top-level rough-construction work item two levels under a KabaInsaati entry. The
    ''' parent key selects the KabaInsaati entry and the node's own key selects KabaInsIsı.
    ''' </summary>
    Private Sub KabaIsRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaIsRename.Click
        Try
            UndoProje = MyProje.Clone
            Dim mynode As TreeNode
            Dim segmentNo, KabaIsKatNo As Long
            Dim KabaInsCard As KabaIsKalemCard

            mynode = TreeView1.SelectedNode()
            segmentNo = NumberOfKey(mynode.Name)
            KabaIsKatNo = NumberOfKey(mynode.Parent.Name)
            With MyProje.KabaInsaati(KabaIsKatNo).KabaInsIsı(segmentNo)
                ' The card opens with the current Name and ID, and KabaInsaatLevel = 1 tells it
                ' that it is editing this first level.
                KabaInsCard = New KabaIsKalemCard(.Name, .ID)
                With KabaInsCard
                    .KabaInsaatLevel = 1
                    .ShowDialog()
                    ' Both Name and ID are replaced with whatever the card holds when it closes.
                    ' The inner With refers to the card, so the model has to be reached by its
                    ' full path here.
                    MyProje.KabaInsaati(KabaIsKatNo).KabaInsIsı(segmentNo).Name = .SelectedName
                    MyProje.KabaInsaati(KabaIsKatNo).KabaInsIsı(segmentNo).ID = .SelectedID
                End With
            End With
            RefreshTreeView()

        Catch exc As Exception
            AddtoAppDebugger("Exception Raised")
            With exc
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Renames a work sub-item three levels deep: the KabaInsaati entry, then the KabaInsIsı item,
    ''' then the IsKalemi item itself.
    ''' </summary>
    Private Sub KabaIsKalemRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaIsKalemRename.Click
        Try
            UndoProje = MyProje.Clone
            Dim mynode As TreeNode
            Dim segmentNo, KabaIsKutuNo, KabaKutuNo As Long
            Dim KabaIsKalemiCard As KabaIsKalemCard

            mynode = TreeView1.SelectedNode()
            segmentNo = NumberOfKey(mynode.Name)
            KabaIsKutuNo = NumberOfKey(mynode.Parent.Name)
            KabaKutuNo = NumberOfKey(mynode.Parent.Parent.Name)

            With MyProje.KabaInsaati(KabaKutuNo).KabaInsIsı(KabaIsKutuNo).IsKalemi(segmentNo)
                ' The third constructor argument passes the parent KabaInsIsı item's ID, and
                ' KabaInsaatLevel = 2 marks the second level. Together they give the card the
                ' context of the item above it.
                KabaIsKalemiCard = New KabaIsKalemCard(.Name, .ID, MyProje.KabaInsaati(KabaKutuNo).KabaInsIsı(KabaIsKutuNo).ID)
                With KabaIsKalemiCard
                    .KabaInsaatLevel = 2
                    .ShowDialog()
                    MyProje.KabaInsaati(KabaKutuNo).KabaInsIsı(KabaIsKutuNo).IsKalemi(segmentNo).Name = .SelectedName
                    MyProje.KabaInsaati(KabaKutuNo).KabaInsIsı(KabaIsKutuNo).IsKalemi(segmentNo).ID = .SelectedID
                End With
            End With
            RefreshTreeView()

        Catch exc As Exception
            AddtoAppDebugger("Exception Raised")
            With exc
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Edits a leaf four levels deep under a work sub-item. The kind of leaf depends on the parent
    ''' IsKalemi's ID.
    ''' </summary>
    Private Sub KabaAltIsKalemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaAltIsKalemEdit.Click
        Try
            UndoProje = MyProje.Clone
            Dim mynode As TreeNode
            Dim SegmentNo, IsKalemID, KabaIsNo, KabaIsKatNo, BlokNo As Long
            Dim AltIsKalemCardname As AltIsKalemCard

            mynode = TreeView1.SelectedNode()
            SegmentNo = NumberOfKey(mynode.Name)
            KabaIsNo = NumberOfKey(mynode.Parent.Name)
            KabaIsKatNo = NumberOfKey(mynode.Parent.Parent.Name)
            BlokNo = NumberOfKey(mynode.Parent.Parent.Parent.Name)

            ' IsKalemID is the ID of the parent IsKalemi entry, not of the selected node. Example:
            ' with node keys giving BlokNo 0, KabaIsKatNo 2 and KabaIsNo 5, the ID read is that of
            ' KabaInsaati(0).KabaInsIsı(2).IsKalemi(5).
            IsKalemID = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).ID

            ' Only IDs 15 to 51 are tested for a special card. Inside that range, 15 and 26 open
            ' the truck card, and 16, 27, 41 to 47 and 51 open the machine card. Any other ID, for
            ' example 30 inside the range or 60 outside it, falls through to the generic
            ' AltIsKalemCard below.
            Select Case IsKalemID
                Case 15 To 51
                    Select Case IsKalemID
                        Case 15, 26  'Kamyon
                            ' The truck card is created with New, filled with the eight stored
                            ' Kamyonu fields, and those fields are copied back unconditionally
                            ' after it closes.
                            With New KamyonCard
                                .SelName = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Name
                                .SelSefer = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Sefer
                                .SelHacim = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Hacim
                                .SelMazot = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Mazot
                                .SelAmortisman = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Amortisman
                                .SelTamiratBakim = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).TamiratBakim
                                .SelOzelGider = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).OzelGider
                                .SelComment = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Comment
                                .ShowDialog()

                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Name = .SelName
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Sefer = .SelSefer
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Hacim = .SelHacim
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Mazot = .SelMazot
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Amortisman = .SelAmortisman
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).TamiratBakim = .SelTamiratBakim
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).OzelGider = .SelOzelGider
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).Kamyonu(SegmentNo).Comment = .SelComment

                                RefreshTreeView()
                                ' The dialog is disposed only after its values have been read back
                                ' and the tree has been rebuilt.
                                .Dispose()
                            End With
                            ' Exit Sub skips the generic card below. Leaving this way still ends
                            ' the Try block normally, so the Catch doesn't run.
                            Exit Sub

                        Case 16, 27, 41 To 47, 51 'Iş Makinesi
                            ' The machine card follows the same pattern as the truck card, with
                            ' Deger and Birim instead of Sefer and Hacim.
                            With New IsMakineCard
                                .SelName = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Name
                                .SelDeger = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Deger
                                .SelBirim = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Birim
                                .SelMazot = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Mazot
                                .SelAmortisman = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Amortisman
                                .SelTamiratBakim = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).TamiratBakim
                                .SelOzelGider = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).OzelGider
                                .SelComment = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Comment
                                .ShowDialog()

                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Name = .SelName
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Deger = .SelDeger
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Birim = .SelBirim
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Mazot = .SelMazot
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Amortisman = .SelAmortisman
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).TamiratBakim = .SelTamiratBakim
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).OzelGider = .SelOzelGider
                                MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).IsMakinesi(SegmentNo).Comment = .SelComment

                                RefreshTreeView()
                                .Dispose()
                            End With
                            Exit Sub

                    End Select
            End Select

            ' The generic card is the path for every parent ID not handled above.
            AltIsKalemCardname = New AltIsKalemCard
            With AltIsKalemCardname
                ' KabaInsaatmi = True tells the card it is editing a rough-construction item.
                ' MyParentIsKalemID is the same value as IsKalemID.
                .KabaInsaatmi = True
                .MyParentIsKalemID = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).ID

                .SelectedID = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).ID
                .SelectedName = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Name
                .SelectedMinha = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Minha
                .SelectedValue = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Deger
                .SelectedBirim = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Birim
                .SelectedComment = MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Comments
                ' The card gets all four indexes, so it can locate this exact AltIsKalemi within
                ' MyProje by itself.
                .MyKabaNo = BlokNo
                .MyKabaINSNo = KabaIsKatNo
                .MyKabaINS2No = KabaIsNo
                .MyKabaINS3No = SegmentNo


                .ShowDialog()
                ' This is the only edit in this file that checks DialogResult. Closing without OK
                ' leaves the model unchanged, although UndoProje has already been replaced with
                ' the clone.
                If .DialogResult = Windows.Forms.DialogResult.OK Then
                    MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).ID = .SelectedID
                    MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Name = .SelectedName
                    MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Minha = .SelectedMinha
                    MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Deger = .SelectedValue
                    MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Birim = .SelectedBirim
                    MyProje.KabaInsaati(BlokNo).KabaInsIsı(KabaIsKatNo).IsKalemi(KabaIsNo).AltIsKalemi(SegmentNo).Comments = .SelectedComment
                    RefreshTreeView()
                End If
            End With
            ' Disposal happens after the With block whatever the dialog result was, but it is
            ' skipped if an exception occurs earlier.
            AltIsKalemCardname.Dispose()
        Catch exc As Exception
            AddtoAppDebugger("Exception Raised")
            With exc
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Handles both DaireNakliyeEdit and Daire2NakliyeEdit. The selected node is a daire two levels
    ''' deep.
    ''' </summary>
    Private Sub DaireNakliyeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireNakliyeEdit.Click, _
        Daire2NakliyeEdit.Click
        Try
            UndoProje = MyProje.Clone
            Dim mynode As TreeNode
            Dim segmentNo, BlokNo As Long
            Dim NakliyeCardname As NakliyeCard

            mynode = TreeView1.SelectedNode()
            segmentNo = NumberOfKey(mynode.Name)
            BlokNo = NumberOfKey(mynode.Parent.Name)
            NakliyeCardname = New NakliyeCard
            With NakliyeCardname
                ' CallerClass "daire" and the Callerdaire reference tell the card which kind of
                ' owner the transport data belongs to and which daire it is.
                .CallerClass = "daire"
                .Callerdaire = MyProje.Bloku(BlokNo).Dairesi(segmentNo)
                ' An existing Nakliye is loaded into the card. When there is none, the card starts
                ' with whatever MyNakliye holds by itself.
                If Not IsNothing(MyProje.Bloku(BlokNo).Dairesi(segmentNo).Nakliye) Then
                    .MyNakliye = MyProje.Bloku(BlokNo).Dairesi(segmentNo).Nakliye
                End If
                .ShowDialog()
                ' Whatever MyNakliye holds after the dialog closes becomes the daire's Nakliye,
                ' with no result check. This handler doesn't rebuild the tree.
                MyProje.Bloku(BlokNo).Dairesi(segmentNo).Nakliye = .MyNakliye
                .Dispose()
            End With

        Catch exc As Exception
            AddtoAppDebugger("Exception Raised")
            With exc
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

#End Region


End Class
