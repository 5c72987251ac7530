' Menu handlers on the main form that edit one entry of the project tree: a room's scale factor,
' the ID and name of a work item, or the fields of a sub-item or machine entry. Each handler first
' stores MyProje.Clone in UndoProje. It then reads TreeView1.SelectedNode, climbs its Parent chain
' and turns each ancestor's Name into an index with NumberOfKey, so that the tree path block
' (Level 1) > flat > floor > room > item > sub-item maps onto
' Bloku/Dairesi/Kati/Odasi/IsKalemi/AltIsKalemi in MyProje. The node's Level decides how many
' Parents to climb and which card to fill. After the card closes, its values are copied back into
' MyProje and RefreshTreeView is called; any exception is written to AddtoAppDebugger and not
' rethrown.
Imports System.Data.OleDb


Imports Microsoft.Win32


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows ScFcDialog for the selected room with its current Name and ScaleFactor, and stores the
    ''' returned RScFc only on OK. The code assumes the selection is a room node (Level 4), because
    ''' it climbs exactly three Parents to reach the floor, flat and block. A node with fewer
    ''' ancestors makes one Parent Nothing, and reading its Name throws; the Catch below logs that.
    ''' </summary>
    Private Sub OdaScFcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdaScFcMenuItem.Click
        ' The undo copy is taken before the dialog opens, so it replaces the previous UndoProje
        ' even when the user later cancels.
        Try
            'önce bir yedek oluştur
            UndoProje = MyProje.Clone

            'sonra işlemlere başla
            Dim tmpNode As TreeNode
            ' Indices are Long because they come from NumberOfKey and index the project
            ' collections directly, one per tree level.
            Dim tmpNoOda, tmpNoKat, tmpNoDaire, tmpNoBlok As Long

            tmpNode = TreeView1.SelectedNode
            ' Example: for a room at Level 4, Name gives the room index, Parent the floor,
            ' Parent.Parent the flat and the third Parent the block. These four values select
            ' Bloku(b).Dairesi(d).Kati(k).Odasi(o) below.
            tmpNoOda = NumberOfKey(tmpNode.Name)
            tmpNoKat = NumberOfKey(tmpNode.Parent.Name)
            tmpNoDaire = NumberOfKey(tmpNode.Parent.Parent.Name)
            tmpNoBlok = NumberOfKey(tmpNode.Parent.Parent.Parent.Name)

            'burada işlemleri yap 
            Dim ScFcDlg As New ScFcDialog(MyProje.Bloku(tmpNoBlok).Dairesi(tmpNoDaire).Kati(tmpNoKat).Odasi(tmpNoOda).Name, _
                        MyProje.Bloku(tmpNoBlok).Dairesi(tmpNoDaire).Kati(tmpNoKat).Odasi(tmpNoOda).ScaleFactor)
            ' ShowDialog blocks until the dialog closes, so RScFc is read only after the user has
            ' finished.
            ScFcDlg.ShowDialog()

            ' Cancel or any other result leaves ScaleFactor untouched. RefreshTreeView still runs
            ' in either case.
            If ScFcDlg.DialogResult = Windows.Forms.DialogResult.OK Then
                MyProje.Bloku(tmpNoBlok).Dairesi(tmpNoDaire).Kati(tmpNoKat).Odasi(tmpNoOda).ScaleFactor = ScFcDlg.RScFc
            End If

            RefreshTreeView()
        Catch ex As Exception
            ' Errors, including the one from a missing ancestor, are logged as four lines
            ' (heading, Source, StackTrace, Message) and swallowed. The user sees no message, and
            ' the undo copy already taken stays in UndoProje.
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the ID and name of a work item that hangs directly under a block, flat, floor or
    ''' room, using IsKalemCard to pick the new entry. The node's Level (2 to 5) tells which owner
    ''' it belongs to and how many Parents to climb; items that already have child nodes are
    ''' refused.
    ''' </summary>
    Private Sub IsKalemiRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IsKalemiRename.Click
        Try
            ' önce alt iş kalemlerini arıyoruz
            'burada oda kat veya daire numaralarını buluyoruz.
            Dim tmpIsKalemCallerClass As String
            Dim DaireType As String
            Dim tmpNode As TreeNode
            Dim tmpLevel As Long

            'önce bir yedek oluştur
            UndoProje = MyProje.Clone

            ' The refusal below comes after the undo copy, so UndoProje is overwritten even when
            ' nothing is renamed.
            tmpNode = TreeView1.SelectedNode
            ' Only leaf items can be renamed. An item with sub-item nodes shows the warning and
            ' leaves the handler without touching MyProje.
            If tmpNode.Nodes.Count > 0 Then
                MessageBox.Show("Alt İş Kalemleri olan İş Kalemi adı değiştirilemez, önce alt iş kalemlerini kaldırmanız gerekmektedir.", "İş Kalemi Adını Değiştir", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                ' Level is read only for leaf nodes and drives both Select blocks below.
                tmpLevel = tmpNode.Level
            End If


            ' Levels 0 and 1, and anything above 5, match no Case, so the handler ends with no
            ' change apart from the undo copy.
            Select Case tmpLevel
                'Oda, Kat, Daire, Blok düzeyindeki iş kalemleri için
                '(horizontal menu)
                Case 2, 3, 4, 5

                    ' The inner Select repeats the level to choose the owner: 5 room, 4 floor, 3
                    ' flat, 2 block. Each branch climbs one Parent fewer than the one above it.
                    Select Case tmpLevel
                        Case 5
                            Dim tmpNode5, tmpNode4, tmpNode3, tmpNode2, tmpNode1 As TreeNode
                            Dim mParentIsKleminNo, mOdaparentNo, mKatparentNo, mDaireparentNo, mBlokparentNo As Long
                            'Bu kısım Oda seviyesi için
                            tmpIsKalemCallerClass = "oda"
                            ' At room level, only the room node's own text decides CallingFor2. A
                            ' room node shows its name and factor: "BAHÇE [x1]" sends "bc"; any
                            ' other text sends Nothing.
                            If tmpNode.Parent.Text.StartsWith("BAHÇE [x") Then
                                DaireType = "bc"
                            Else
                                DaireType = Nothing
                            End If

                            ' Example: an item at Level 5 climbs four Parents, reaching the room
                            ' (4), floor (3), flat (2) and block (1), which gives five indices in
                            ' all.
                            tmpNode1 = tmpNode
                            tmpNode2 = tmpNode.Parent
                            tmpNode3 = tmpNode.Parent.Parent
                            tmpNode4 = tmpNode.Parent.Parent.Parent
                            tmpNode5 = tmpNode.Parent.Parent.Parent.Parent

                            mParentIsKleminNo = NumberOfKey(tmpNode1.Name)
                            mOdaparentNo = NumberOfKey(tmpNode2.Name)
                            mKatparentNo = NumberOfKey(tmpNode3.Name)
                            mDaireparentNo = NumberOfKey(tmpNode4.Name)
                            mBlokparentNo = NumberOfKey(tmpNode5.Name)

                            ' The card receives the node's current text as its starting
                            ' SelectedName, plus the two caller strings, before it is shown.
                            IsKalemCard.SelectedName = tmpNode1.Text
                            IsKalemCard.CallingFor = tmpIsKalemCallerClass
                            IsKalemCard.CallingFor2 = DaireType
                            IsKalemCard.ShowDialog()


                            ' After ShowDialog returns, SelectedID and SelectedName are copied
                            ' into the room's item without a DialogResult check, so whatever the
                            ' card holds when it closes is stored.
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).ID = IsKalemCard.SelectedID
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).Name = IsKalemCard.SelectedName

                            RefreshTreeView()

                        Case 4
                            Dim tmpNode4, tmpNode3, tmpNode2, tmpNode1 As TreeNode
                            Dim mParentIsKleminNo, mKatparentNo, mDaireparentNo, mBlokparentNo As Long
                            'Bu kısım kat seviyesi için
                            tmpIsKalemCallerClass = "kat"

                            ' Example: a floor item at Level 4 climbs three Parents, to the floor
                            ' (3), flat (2) and block (1).
                            tmpNode1 = tmpNode
                            tmpNode2 = tmpNode.Parent
                            tmpNode3 = tmpNode.Parent.Parent
                            tmpNode4 = tmpNode.Parent.Parent.Parent

                            mParentIsKleminNo = NumberOfKey(tmpNode1.Name)
                            mKatparentNo = NumberOfKey(tmpNode2.Name)
                            mDaireparentNo = NumberOfKey(tmpNode3.Name)
                            mBlokparentNo = NumberOfKey(tmpNode4.Name)

                            IsKalemCard.SelectedName = tmpNode1.Text
                            ' CallingFor2 is not assigned on the floor path or the block path,
                            ' only on the room and flat paths.
                            IsKalemCard.CallingFor = tmpIsKalemCallerClass
                            IsKalemCard.ShowDialog()

                            ' The floor's item is addressed without an Odasi step, using the same
                            ' write-back pattern as the room case.
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).ID = IsKalemCard.SelectedID
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).Name = IsKalemCard.SelectedName

                            RefreshTreeView()

                        Case 3
                            Dim tmpNode3, tmpNode2, tmpNode1 As TreeNode
                            Dim mParentIsKleminNo, mDaireparentNo, mBlokparentNo As Long
                            'Bu kısım daire seviyesi için
                            tmpIsKalemCallerClass = "daire"


                            ' A flat item at Level 3 has two ancestors above it: the flat (2) and
                            ' the block (1).
                            tmpNode1 = tmpNode
                            tmpNode2 = tmpNode.Parent
                            tmpNode3 = tmpNode.Parent.Parent

                            mParentIsKleminNo = NumberOfKey(tmpNode1.Name)
                            mDaireparentNo = NumberOfKey(tmpNode2.Name)
                            mBlokparentNo = NumberOfKey(tmpNode3.Name)

                            ' The flat's own DaireType decides CallingFor2. Only the spellings
                            ' "normal" and "Normal" send Nothing; any other value, including an
                            ' empty one, is passed through unchanged.
                            Select Case MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).DaireType
                                Case "normal", "Normal"
                                    DaireType = Nothing
                                Case Else
                                    DaireType = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).DaireType
                            End Select

                            IsKalemCard.SelectedName = tmpNode1.Text
                            IsKalemCard.CallingFor = tmpIsKalemCallerClass
                            IsKalemCard.CallingFor2 = DaireType
                            IsKalemCard.ShowDialog()

                            ' The flat's item gets the card's ID and name, read straight from
                            ' Dairesi with no floor or room step.
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).ID = IsKalemCard.SelectedID
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).Name = IsKalemCard.SelectedName

                            RefreshTreeView()

                        Case 2
                            Dim tmpNode2, tmpNode1 As TreeNode
                            Dim mParentIsKleminNo, mBlokparentNo As Long
                            'Bu kısım blok seviyesi için
                            tmpIsKalemCallerClass = "blok"

                            ' A block item at Level 2 has one ancestor to climb: the block at
                            ' Level 1.
                            tmpNode1 = tmpNode
                            tmpNode2 = tmpNode.Parent


                            mParentIsKleminNo = NumberOfKey(tmpNode1.Name)
                            mBlokparentNo = NumberOfKey(tmpNode2.Name)


                            IsKalemCard.SelectedName = tmpNode1.Text
                            IsKalemCard.CallingFor = tmpIsKalemCallerClass
                            IsKalemCard.ShowDialog()

                            ' Written back with no dialog check, the same as the other levels.
                            MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).ID = IsKalemCard.SelectedID
                            MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).Name = IsKalemCard.SelectedName

                            RefreshTreeView()
                    End Select
            End Select
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Edits one sub-item at Levels 3 to 6, one level below the work item it belongs to. For some
    ''' flat items it edits a machine entry instead. The current fields are loaded into a card and
    ''' shown, and then every field is written back into MyProje.
    ''' </summary>
    Private Sub AltIsKalemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AltIsKalemEdit.Click
        Try
            ' önce alt iş kalemlerini arıyoruz
            'burada oda kat veya daire numaralarını buluyoruz.
            Dim tmpIsKalemCallerClass As String
            ' Unlike the rename handler, there is no child-count check here, so any node at a
            ' handled level is opened for editing.
            Dim tmpNode As TreeNode
            Dim tmpLevel As Long

            'önce bir yedek oluşturuyoruz.
            UndoProje = MyProje.Clone

            tmpNode = TreeView1.SelectedNode
            ' Level picks the depth: 6 room sub-item, 5 floor, 4 flat, 3 block. Each is one more
            ' than the matching case in IsKalemiRename.
            tmpLevel = tmpNode.Level


            ' Levels 0 to 2, and anything above 6, match no Case; the undo copy has already been
            ' taken at that point.
            Select Case tmpLevel
                'Oda, Kat, Daire, Blok düzeyindeki iş kalemleri için
                '(horizontal menu)
                Case 3, 4, 5, 6

                    Select Case tmpLevel
                        Case 6
                            Dim tmpNode6, tmpNode5, tmpNode4, tmpNode3, tmpNode2, tmpNode1 As TreeNode
                            Dim mAltIsKleminNo, mParentIsKleminNo, mOdaparentNo, mKatparentNo, mDaireparentNo, mBlokparentNo As Long
                            'Bu kısım Oda seviyesi için
                            tmpIsKalemCallerClass = "oda"

                            ' Example: a sub-item at Level 6 climbs five Parents, reaching its
                            ' work item (5), room (4), floor (3), flat (2) and block (1), six
                            ' indices in all.
                            tmpNode1 = tmpNode
                            tmpNode2 = tmpNode.Parent
                            tmpNode3 = tmpNode.Parent.Parent
                            tmpNode4 = tmpNode.Parent.Parent.Parent
                            tmpNode5 = tmpNode.Parent.Parent.Parent.Parent
                            tmpNode6 = tmpNode.Parent.Parent.Parent.Parent.Parent

                            mAltIsKleminNo = NumberOfKey(tmpNode1.Name)
                            mParentIsKleminNo = NumberOfKey(tmpNode2.Name)
                            mOdaparentNo = NumberOfKey(tmpNode3.Name)
                            mKatparentNo = NumberOfKey(tmpNode4.Name)
                            mDaireparentNo = NumberOfKey(tmpNode5.Name)
                            mBlokparentNo = NumberOfKey(tmpNode6.Name)


                            ' The card gets the parent work item's ID first, then the sub-item's
                            ' current Name, Deger, Birim, Comments and Minha, then the owner
                            ' indices and caller string.
                            AltIsKalemCard.MyParentIsKalemID = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).ID

                            AltIsKalemCard.SelectedName = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Name
                            AltIsKalemCard.SelectedValue = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Deger
                            AltIsKalemCard.SelectedBirim = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Birim
                            AltIsKalemCard.SelectedComment = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Comments
                            AltIsKalemCard.SelectedMinha = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Minha
                            ' All four owner indices are passed for a room-level sub-item. The
                            ' shallower cases set fewer of them and leave the rest as the card
                            ' already holds them.
                            AltIsKalemCard.MyBlokNo = mBlokparentNo
                            AltIsKalemCard.MyDaireNo = mDaireparentNo
                            AltIsKalemCard.MyKatNo = mKatparentNo
                            AltIsKalemCard.MyOdaNo = mOdaparentNo
                            AltIsKalemCard.MyCallerClass = tmpIsKalemCallerClass
                            'here start the alt is kalemi card form
                            AltIsKalemCard.ShowDialog()


                            ' Every field, ID included, is copied back from the card after it
                            ' closes; no DialogResult is checked.
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).ID = AltIsKalemCard.SelectedID
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Name = AltIsKalemCard.SelectedName
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Deger = AltIsKalemCard.SelectedValue
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Birim = AltIsKalemCard.SelectedBirim
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Comments = AltIsKalemCard.SelectedComment
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).Odasi(mOdaparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Minha = AltIsKalemCard.SelectedMinha

                            RefreshTreeView()

                        Case 5
                            Dim tmpNode5, tmpNode4, tmpNode3, tmpNode2, tmpNode1 As TreeNode
                            Dim mAltIsKleminNo, mParentIsKleminNo, mKatparentNo, mDaireparentNo, mBlokparentNo As Long
                            'Bu kısım kat seviyesi için
                            tmpIsKalemCallerClass = "kat"


                            ' A floor-level sub-item at Level 5 climbs four Parents, reaching its
                            ' item (4), floor (3), flat (2) and block (1).
                            tmpNode1 = tmpNode
                            tmpNode2 = tmpNode.Parent
                            tmpNode3 = tmpNode.Parent.Parent
                            tmpNode4 = tmpNode.Parent.Parent.Parent
                            tmpNode5 = tmpNode.Parent.Parent.Parent.Parent

                            mAltIsKleminNo = NumberOfKey(tmpNode1.Name)
                            mParentIsKleminNo = NumberOfKey(tmpNode2.Name)
                            mKatparentNo = NumberOfKey(tmpNode3.Name)
                            mDaireparentNo = NumberOfKey(tmpNode4.Name)
                            mBlokparentNo = NumberOfKey(tmpNode5.Name)

                            ' Same loading sequence as the room case, but through Kati without
                            ' Odasi.
                            AltIsKalemCard.MyParentIsKalemID = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).ID
                            AltIsKalemCard.SelectedName = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Name
                            AltIsKalemCard.SelectedValue = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Deger
                            AltIsKalemCard.SelectedBirim = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Birim
                            AltIsKalemCard.SelectedComment = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Comments
                            AltIsKalemCard.SelectedMinha = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Minha
                            ' MyOdaNo is not assigned on this path; only the block, flat and floor
                            ' indices are passed.
                            AltIsKalemCard.MyBlokNo = mBlokparentNo
                            AltIsKalemCard.MyDaireNo = mDaireparentNo
                            AltIsKalemCard.MyKatNo = mKatparentNo
                            AltIsKalemCard.MyCallerClass = tmpIsKalemCallerClass

                            'here start the alt is kalemi card form
                            AltIsKalemCard.ShowDialog()

                            ' Write-back mirrors the loaded fields one to one, so a field added to
                            ' the card must be added in both places.
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).ID = AltIsKalemCard.SelectedID
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Name = AltIsKalemCard.SelectedName
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Deger = AltIsKalemCard.SelectedValue
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Birim = AltIsKalemCard.SelectedBirim
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Comments = AltIsKalemCard.SelectedComment
                            MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).Kati(mKatparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Minha = AltIsKalemCard.SelectedMinha

                            RefreshTreeView()

                        Case 4
                            Dim tmpNode4, tmpNode3, tmpNode2, tmpNode1 As TreeNode
                            Dim mAltIsKleminNo, mParentIsKleminNo, mDaireparentNo, mBlokparentNo As Long
                            'Bu kısım daire seviyesi için
                            tmpIsKalemCallerClass = "daire"

                            ' A flat-level sub-item at Level 4 climbs three Parents, reaching its
                            ' item (3), flat (2) and block (1).
                            tmpNode1 = tmpNode
                            tmpNode2 = tmpNode.Parent
                            tmpNode3 = tmpNode.Parent.Parent
                            tmpNode4 = tmpNode.Parent.Parent.Parent


                            mAltIsKleminNo = NumberOfKey(tmpNode1.Name)
                            mParentIsKleminNo = NumberOfKey(tmpNode2.Name)
                            mDaireparentNo = NumberOfKey(tmpNode3.Name)
                            mBlokparentNo = NumberOfKey(tmpNode4.Name)

                            'if this item is the Is Makinesi
                            Select Case MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).ID
                                '152, 127 or 172
                                Case 152, 127, 172
                                    ' When the flat's parent item has ID 152, 127 or 172, the same
                                    ' child index addresses IsMakinesi instead of AltIsKalemi. A
                                    ' new IsMakineCard is built for each edit rather than reusing
                                    ' a shared card.
                                    Dim tmpIsMakineCard As New IsMakineCard
                                    With tmpIsMakineCard
                                        ' All eight machine fields are loaded before ShowDialog:
                                        ' Name, Deger, Birim, Mazot, Amortisman, TamiratBakim,
                                        ' OzelGider and Comment.
                                        .SelName = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Name
                                        .SelDeger = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Deger
                                        .SelBirim = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Birim
                                        .SelMazot = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Mazot
                                        .SelAmortisman = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Amortisman
                                        .SelTamiratBakim = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).TamiratBakim
                                        .SelOzelGider = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).OzelGider
                                        .SelComment = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Comment

                                        .ShowDialog()

                                        ' After the card closes, all eight fields are copied back
                                        ' without checking DialogResult.
                                        MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Name = .SelName
                                        MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Deger = .SelDeger
                                        MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Birim = .SelBirim
                                        MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Mazot = .SelMazot
                                        MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Amortisman = .SelAmortisman
                                        MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).TamiratBakim = .SelTamiratBakim
                                        MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).OzelGider = .SelOzelGider
                                        MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).IsMakinesi(mAltIsKleminNo).Comment = .SelComment

                                        ' RefreshTreeView runs here and runs again after the
                                        ' Select, so this branch refreshes twice.
                                        RefreshTreeView()
                                    End With


                                Case Else
                                    ' Any other flat item follows the shared AltIsKalemCard path.
                                    ' Only MyBlokNo and MyDaireNo are passed as owner indices, and
                                    ' MyKatNo and MyOdaNo are not assigned.
                                    AltIsKalemCard.MyParentIsKalemID = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).ID
                                    AltIsKalemCard.SelectedName = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Name
                                    AltIsKalemCard.SelectedValue = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Deger
                                    AltIsKalemCard.SelectedBirim = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Birim
                                    AltIsKalemCard.SelectedComment = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Comments
                                    AltIsKalemCard.SelectedMinha = MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Minha
                                    AltIsKalemCard.MyBlokNo = mBlokparentNo
                                    AltIsKalemCard.MyDaireNo = mDaireparentNo
                                    AltIsKalemCard.MyCallerClass = tmpIsKalemCallerClass

                                    'here start the alt is kalemi card form
                                    AltIsKalemCard.ShowDialog()

                                    ' The same six sub-item fields are written back as in the
                                    ' deeper levels.
                                    MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).ID = AltIsKalemCard.SelectedID
                                    MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Name = AltIsKalemCard.SelectedName
                                    MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Deger = AltIsKalemCard.SelectedValue
                                    MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Birim = AltIsKalemCard.SelectedBirim
                                    MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Comments = AltIsKalemCard.SelectedComment
                                    MyProje.Bloku(mBlokparentNo).Dairesi(mDaireparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Minha = AltIsKalemCard.SelectedMinha

                            End Select

                            ' This refresh runs after either branch of the flat case.
                            RefreshTreeView()

                        Case 3

                            Dim tmpNode3, tmpNode2, tmpNode1 As TreeNode
                            Dim mAltIsKleminNo, mParentIsKleminNo, mBlokparentNo As Long
                            'Bu kısım blok seviyesi için
                            tmpIsKalemCallerClass = "blok"


                            ' Example: a block-level sub-item at Level 3 has its item at Level 2
                            ' as Parent and the block at Level 1 as Parent.Parent.
                            tmpNode1 = tmpNode
                            tmpNode2 = tmpNode.Parent
                            tmpNode3 = tmpNode.Parent.Parent

                            mAltIsKleminNo = NumberOfKey(tmpNode1.Name)
                            mParentIsKleminNo = NumberOfKey(tmpNode2.Name)
                            mBlokparentNo = NumberOfKey(tmpNode3.Name)


                            AltIsKalemCard.MyParentIsKalemID = MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).ID
                            AltIsKalemCard.SelectedName = MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Name
                            AltIsKalemCard.SelectedValue = MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Deger
                            AltIsKalemCard.SelectedBirim = MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Birim
                            AltIsKalemCard.SelectedComment = MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Comments
                            AltIsKalemCard.SelectedMinha = MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Minha
                            ' At block level, MyBlokNo is the only owner index handed to the card.
                            AltIsKalemCard.MyBlokNo = mBlokparentNo
                            AltIsKalemCard.MyCallerClass = tmpIsKalemCallerClass


                            'here start the alt is kalemi card form
                            AltIsKalemCard.ShowDialog()


                            ' The write-back goes through Bloku and IsKalemi only, with no flat,
                            ' floor or room step.
                            MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).ID = AltIsKalemCard.SelectedID
                            MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Name = AltIsKalemCard.SelectedName
                            MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Deger = AltIsKalemCard.SelectedValue
                            MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Birim = AltIsKalemCard.SelectedBirim
                            MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Comments = AltIsKalemCard.SelectedComment
                            MyProje.Bloku(mBlokparentNo).IsKalemi(mParentIsKleminNo).AltIsKalemi(mAltIsKleminNo).Minha = AltIsKalemCard.SelectedMinha

                            RefreshTreeView()

                    End Select

            End Select

        Catch ex As Exception
            ' A failure anywhere, including a missing ancestor, is logged in the same four-line
            ' form and swallowed. Fields already copied back before the failure stay changed in
            ' MyProje.
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

End Class
