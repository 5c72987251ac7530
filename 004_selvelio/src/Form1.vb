' Handles the main form's tree commands that edit the project model MyProje through the node
' selected in TreeView1, plus tree navigation, undo and refresh. Each editing handler first stores
' a Clone of MyProje in UndoProje. It then turns the selected node's Name and its ancestors' Names
' into array indices with NumberOfKey and opens a card form on the matching object. Results are
' written back into MyProje, and in most handlers the tree is rebuilt with RefreshTreeView. Any
' exception is written line by line to AddtoAppDebugger instead of being raised, and undo restores
' the single snapshot held in UndoProje.
Imports System.Data.OleDb
Imports System
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Form Items"
    
    ''' <summary>
    ''' Edits the transport data of one KabaInsIsı item: the selected node's Name gives the item
    ''' index and its parent's Name gives the KabaInsaati index.
    ''' </summary>
    Private Sub KabaIsNakliyeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaIsNakliyeEdit.Click
        Try
            ' The snapshot is taken before anything changes, so Undo can restore it even if the
            ' dialog only partly applies. Because it replaces UndoProje, only the latest edit can
            ' be undone.
            UndoProje = MyProje.Clone
            Dim seltreenode As TreeNode
            seltreenode = TreeView1.SelectedNode
            Dim kaba As Long = NumberOfKey(seltreenode.Name)
            ' A node with no parent makes Parent Nothing, so this line throws and the Catch block
            ' logs it. In that case MyProje is unchanged but UndoProje is already overwritten.
            Dim bag As Long = NumberOfKey(seltreenode.Parent.Name)
            Dim frmNakliyeCard As NakliyeCard
            frmNakliyeCard = New NakliyeCard
            With frmNakliyeCard
                .CallerClass = "KabaINS"
                .CallerKabaInsIs = MyProje.KabaInsaati(bag).KabaInsIsı(kaba)
                ' An existing Nakliye is handed to the card only when the item has one; otherwise
                ' the card keeps whatever MyNakliye it starts with.
                If IsNothing(MyProje.KabaInsaati(bag).KabaInsIsı(kaba).Nakliye) = False Then
                    .MyNakliye = MyProje.KabaInsaati(bag).KabaInsIsı(kaba).Nakliye
                End If
                .ShowDialog()

                ' Copied back after every close of the dialog, with no DialogResult check. An item
                ' that had no Nakliye therefore receives whatever the card holds on closing.
                MyProje.KabaInsaati(bag).KabaInsIsı(kaba).Nakliye = .MyNakliye
                ' A form shown with ShowDialog is not disposed on closing, so MyNakliye is read
                ' first and the form is disposed here.
                .Dispose()
            End With
        Catch ex As Exception
            ' Logs a header line, then Source, StackTrace and Message on indented lines; the
            ' handler then ends quietly.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Opens TuglaCard for one Tuglasi entry. The node gives the Tuglasi index, its parent the
    ''' Dairesi index and its grandparent the Bloku index, whatever the local variable names
    ''' suggest.
    ''' </summary>
    Private Sub TuglaEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuglaEdit.Click
        Try
            UndoProje = MyProje.Clone
            Dim seltreenode As TreeNode = TreeView1.SelectedNode
            Dim IsKalemID = NumberOfKey(seltreenode.Name) 'key düzenlenecek tuğla
            Dim OdaID = NumberOfKey(seltreenode.Parent.Name) 'key parent oda
            Dim DaireiD = NumberOfKey(seltreenode.Parent.Parent.Name) 'key parent daire

            'tuglas
            Dim frmTugla As TuglaCard
            frmTugla = New TuglaCard
            With frmTugla
                ' Nothing is copied back after the dialog, so an edit reaches the project only
                ' through what the card does with the SelTugla it is given.
                .SelTugla = MyProje.Bloku(DaireiD).Dairesi(OdaID).Tuglasi(IsKalemID)
                .ShowDialog()
                .Dispose()
            End With
            ' The tree is rebuilt so node texts reflect the edited data.
            RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Edits the BuzBorusu array of one IsKalemi entry: the grandparent node indexes KabaInsaati,
    ''' the parent KabaInsIsı and the node itself IsKalemi.
    ''' </summary>
    Private Sub BuzBoruEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            UndoProje = MyProje.Clone
            Dim seltreenode As TreeNode = TreeView1.SelectedNode
            Dim IsKalemID = NumberOfKey(seltreenode.Name) 'key düzenlenecek buzBoru
            Dim OdaID = NumberOfKey(seltreenode.Parent.Name) 'key parent oda
            Dim DaireiD = NumberOfKey(seltreenode.Parent.Parent.Name) 'key parent daire

            'buzBorus
            With MyProje.KabaInsaati(DaireiD).KabaInsIsı(OdaID).IsKalemi(IsKalemID)
                ' The card is constructed with the current array so it can show existing pipes.
                Dim frmBuzBoru = New BuzBoruCard(.BuzBorusu)
                frmBuzBoru.ShowDialog()

                ' Only an OK close commits; any other close leaves the array and count untouched.
                If frmBuzBoru.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' If SelBuzBoru is Nothing, reading Length throws here before anything is
                    ' assigned, so the old array stays and the error is logged.
                    ReDim .BuzBorusu(frmBuzBoru.SelBuzBoru.Length - 1)
                    .BuzBorusu = frmBuzBoru.SelBuzBoru
                    ' Keeps the count equal to the array size; three pipes returned from the card
                    ' give BuzBoruAdet = 3.
                    .BuzBoruAdet = .BuzBorusu.Length
                End If
                frmBuzBoru.Dispose()
            End With

            RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Edits foundation values of one KabaInsaati entry whose index comes straight from the
    ''' selected node's Name.
    ''' </summary>
    Private Sub KabaEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        Try
            UndoProje = MyProje.Clone
            Dim seltreenode As TreeNode
            seltreenode = TreeView1.SelectedNode
            Dim kaba As Long = NumberOfKey(seltreenode.Name)
            With MyProje.KabaInsaati(kaba)
                ' The card receives the name and five numeric fields. Only the five numeric fields
                ' come back; the name is not written back.
                Dim frmKabaIsNakliye = New KabaInsCard(.Name, .TemelAlan, .TemelCevre, .TemelKalinlik, .BlokajKalinlik, .ToprakAltiPerdeAlan)
                frmKabaIsNakliye.ShowDialog()

                ' Values are copied only on OK. This handler does not call RefreshTreeView, so the
                ' tree shows the old texts until the next refresh.
                If frmKabaIsNakliye.DialogResult = Windows.Forms.DialogResult.OK Then
                    .TemelAlan = frmKabaIsNakliye.sTemelAlan
                    .TemelCevre = frmKabaIsNakliye.sTemelCevre
                    .TemelKalinlik = frmKabaIsNakliye.sTemelKalinlik
                    .BlokajKalinlik = frmKabaIsNakliye.sBlokajKalinlik
                    .ToprakAltiPerdeAlan = frmKabaIsNakliye.sToprakAltiPerdeAlan
                End If
                frmKabaIsNakliye.Dispose()
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Recalculates every sub-item under the selected node. For each child typed IsKalem, it visits
    ''' each AltIsKalem child and feeds it through AltIsKalemCard's automatic calculation. The
    ''' card's result is then stored as that sub-item's Deger.
    ''' </summary>
    Private Sub AllCalcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            UndoProje = MyProje.Clone
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' Puts the form into its busy state; the Finally block always switches it back, even
            ' after an exception.
            AppWorking(True)

            ' With no node selected, SelectedNode is Nothing and reading Nodes throws, so the
            ' Catch block logs it and nothing is recalculated.
            For Each icambaNode As TreeNode In SelectedNode.Nodes 'bizzat kendi işkalemleri - kaba iş, kaba nakliye, tuğla Yapı, Beton dökümü, Kalıp, demir
                ' DoEvents lets the progress bar and tree repaint during the long loop, and it
                ' also lets other UI events run in between.
                Application.DoEvents()
                ' Progress comes from the child's index, so with 10 children the fourth child
                ' (Index 3) gives PBar1Move(3, 0, 10).
                PBar1Move(icambaNode.Index, 0, SelectedNode.Nodes.Count)
                If TypeOfKey(icambaNode.Name) = "IsKalem" Then
                    'alt işkalemleri buluyoruz ve isalemi en alta itek pan yapıyoruz
                    TreeView1.SelectedNode = icambaNode

                    For Each AltIsNode As TreeNode In icambaNode.Nodes 'altışlerinin isleri
                        Application.DoEvents()
                        If TypeOfKey(AltIsNode.Name) = "AltIsKalem" Then
                            ' Each sub-item node is selected so the rest of the loop can read it
                            ' back as TreeView1.SelectedNode; selectedTreeNode is therefore
                            ' AltIsNode.
                            TreeView1.SelectedNode = AltIsNode
                            Dim selectedTreeNode As TreeNode
                            Dim selectedLevel As Long
                            Dim myCallerClass As String
                            Dim seltic As Long
                            Dim selK As Long
                            Dim SelD As Long
                            Dim selBlokAlt As Long
                            Dim SelB As Long

                            Dim SelIC As Long
                            Dim selOda As Long
                            Dim selKat As Long
                            Dim selDaire As Long

                            Dim selA As Long
                            Dim sell As Long
                            Dim SelBIR As Long
                            Dim SelDB As Long

                            selectedTreeNode = TreeView1.SelectedNode
                            ' Level is the node's zero-based depth and decides which branch of the
                            ' model owns the sub-item. Depths not matched by a Case are skipped
                            ' without any change.
                            selectedLevel = selectedTreeNode.Level

                            Select Case selectedLevel
                                ' At depth 6 the ancestors are, from nearest up: IsKalemi, Odasi,
                                ' Kati, Dairesi, Bloku.
                                Case 6 'oda düzeyinde düzenleme yapılıyor
                                    myCallerClass = "oda"

                                    seltic = NumberOfKey(selectedTreeNode.Name)
                                    SelIC = NumberOfKey(selectedTreeNode.Parent.Name)
                                    selOda = NumberOfKey(selectedTreeNode.Parent.Parent.Name)
                                    selKat = NumberOfKey(selectedTreeNode.Parent.Parent.Parent.Name)
                                    selDaire = NumberOfKey(selectedTreeNode.Parent.Parent.Parent.Parent.Name)
                                    SelB = NumberOfKey(selectedTreeNode.Parent.Parent.Parent.Parent.Parent.Name)

                                    ' AltIsKalemCard is used through its default form instance.
                                    ' Its fields are loaded from the sub-item and the positions in
                                    ' the model are set before it is shown.
                                    AltIsKalemCard.MyParentIsKalemID = MyProje.Bloku(SelB).Dairesi(selDaire).Kati(selKat).Odasi(selOda).IsKalemi(SelIC).ID
                                    AltIsKalemCard.SelectedName = MyProje.Bloku(SelB).Dairesi(selDaire).Kati(selKat).Odasi(selOda).IsKalemi(SelIC).AltIsKalemi(seltic).Name
                                    AltIsKalemCard.SelectedValue = MyProje.Bloku(SelB).Dairesi(selDaire).Kati(selKat).Odasi(selOda).IsKalemi(SelIC).AltIsKalemi(seltic).Deger
                                    AltIsKalemCard.SelectedBirim = MyProje.Bloku(SelB).Dairesi(selDaire).Kati(selKat).Odasi(selOda).IsKalemi(SelIC).AltIsKalemi(seltic).Birim
                                    AltIsKalemCard.SelectedComment = MyProje.Bloku(SelB).Dairesi(selDaire).Kati(selKat).Odasi(selOda).IsKalemi(SelIC).AltIsKalemi(seltic).Comments
                                    AltIsKalemCard.SelectedMinha = MyProje.Bloku(SelB).Dairesi(selDaire).Kati(selKat).Odasi(selOda).IsKalemi(SelIC).AltIsKalemi(seltic).Minha

                                    AltIsKalemCard.MyBlokNo = SelB
                                    AltIsKalemCard.MyDaireNo = selDaire
                                    AltIsKalemCard.MyKatNo = selKat
                                    AltIsKalemCard.MyOdaNo = selOda
                                    AltIsKalemCard.MyCallerClass = myCallerClass
                                    ' Show is non-modal, so execution continues at once and the
                                    ' calculation is triggered in code rather than by the user.
                                    AltIsKalemCard.Show()

                                    ' The value before and after the calculation goes only to
                                    ' debug output.
                                    Debug.Print(CStr(AltIsKalemCard.SelectedValue))
                                    AltIsKalemCard.Press_AutoCalcBut(sender, e)
                                    Debug.Print(CStr(AltIsKalemCard.SelectedValue))
                                    ' Only Deger is stored back; the other values loaded into the
                                    ' card are not written to the model.
                                    MyProje.Bloku(SelB).Dairesi(selDaire).Kati(selKat).Odasi(selOda).IsKalemi(SelIC).AltIsKalemi(seltic).Deger =
                                        AltIsKalemCard.SelectedValue


                                    ' Closing disposes the shown form, and the next use of the
                                    ' default instance creates a fresh one for the next sub-item.
                                    AltIsKalemCard.Close()

                                ' At depth 5 the ancestors are IsKalemi, Kati, Dairesi and Bloku;
                                ' MyOdaNo is not set at this level.
                                Case 5 'Kat işleri biliniyor
                                    myCallerClass = "kat"

                                    selA = NumberOfKey(selectedTreeNode.Name)
                                    selK = NumberOfKey(selectedTreeNode.Parent.Name)
                                    selKat = NumberOfKey(selectedTreeNode.Parent.Parent.Name)
                                    SelDB = NumberOfKey(selectedTreeNode.Parent.Parent.Parent.Name)
                                    SelB = NumberOfKey(selectedTreeNode.Parent.Parent.Parent.Parent.Name)

                                    AltIsKalemCard.MyParentIsKalemID = MyProje.Bloku(SelB).Dairesi(SelDB).Kati(selKat).IsKalemi(selK).ID
                                    AltIsKalemCard.SelectedName = MyProje.Bloku(SelB).Dairesi(SelDB).Kati(selKat).IsKalemi(selK).AltIsKalemi(selA).Name
                                    AltIsKalemCard.SelectedValue = MyProje.Bloku(SelB).Dairesi(SelDB).Kati(selKat).IsKalemi(selK).AltIsKalemi(selA).Deger
                                    AltIsKalemCard.SelectedBirim = MyProje.Bloku(SelB).Dairesi(SelDB).Kati(selKat).IsKalemi(selK).AltIsKalemi(selA).Birim
                                    AltIsKalemCard.SelectedComment = MyProje.Bloku(SelB).Dairesi(SelDB).Kati(selKat).IsKalemi(selK).AltIsKalemi(selA).Comments
                                    AltIsKalemCard.SelectedMinha = MyProje.Bloku(SelB).Dairesi(SelDB).Kati(selKat).IsKalemi(selK).AltIsKalemi(selA).Minha

                                    AltIsKalemCard.MyBlokNo = SelB
                                    AltIsKalemCard.MyDaireNo = SelDB
                                    AltIsKalemCard.MyKatNo = selKat

                                    AltIsKalemCard.MyCallerClass = myCallerClass
                                    AltIsKalemCard.Show()

                                    Debug.Print(CStr(AltIsKalemCard.SelectedValue))
                                    AltIsKalemCard.Press_AutoCalcBut(sender, e)
                                    Debug.Print(CStr(AltIsKalemCard.SelectedValue))
                                    MyProje.Bloku(SelB).Dairesi(SelDB).Kati(selKat).IsKalemi(selK).AltIsKalemi(selA).Deger =
                                        AltIsKalemCard.SelectedValue


                                    AltIsKalemCard.Close()

                                ' At depth 4 the ancestors are IsKalemi, Dairesi and Bloku; only
                                ' the block and flat numbers are passed to the card.
                                Case 4 'daire altında kendilerine verilirese
                                    myCallerClass = "daire"

                                    sell = NumberOfKey(selectedTreeNode.Name)
                                    SelD = NumberOfKey(selectedTreeNode.Parent.Name)
                                    SelDB = NumberOfKey(selectedTreeNode.Parent.Parent.Name)
                                    SelB = NumberOfKey(selectedTreeNode.Parent.Parent.Parent.Name)

                                    AltIsKalemCard.MyParentIsKalemID = MyProje.Bloku(SelB).Dairesi(SelDB).IsKalemi(SelD).ID
                                    AltIsKalemCard.SelectedName = MyProje.Bloku(SelB).Dairesi(SelDB).IsKalemi(SelD).AltIsKalemi(sell).Name
                                    AltIsKalemCard.SelectedValue = MyProje.Bloku(SelB).Dairesi(SelDB).IsKalemi(SelD).AltIsKalemi(sell).Deger
                                    AltIsKalemCard.SelectedBirim = MyProje.Bloku(SelB).Dairesi(SelDB).IsKalemi(SelD).AltIsKalemi(sell).Birim
                                    AltIsKalemCard.SelectedComment = MyProje.Bloku(SelB).Dairesi(SelDB).IsKalemi(SelD).AltIsKalemi(sell).Comments
                                    AltIsKalemCard.SelectedMinha = MyProje.Bloku(SelB).Dairesi(SelDB).IsKalemi(SelD).AltIsKalemi(sell).Minha

                                    AltIsKalemCard.MyBlokNo = SelB
                                    AltIsKalemCard.MyDaireNo = SelDB

                                    AltIsKalemCard.MyCallerClass = myCallerClass
                                    AltIsKalemCard.Show()

                                    Debug.Print(CStr(AltIsKalemCard.SelectedValue))
                                    AltIsKalemCard.Press_AutoCalcBut(sender, e)
                                    Debug.Print(CStr(AltIsKalemCard.SelectedValue))
                                    MyProje.Bloku(SelB).Dairesi(SelDB).IsKalemi(SelD).AltIsKalemi(sell).Deger =
                                        AltIsKalemCard.SelectedValue


                                    AltIsKalemCard.Close()

                                ' At depth 3 the ancestors are IsKalemi and Bloku; only the block
                                ' number is passed to the card.
                                Case 3 'blok altında kendilerine verilirse
                                    myCallerClass = "blok"

                                    selBlokAlt = NumberOfKey(selectedTreeNode.Name)
                                    SelBIR = NumberOfKey(selectedTreeNode.Parent.Name)
                                    SelB = NumberOfKey(selectedTreeNode.Parent.Parent.Name)

                                    AltIsKalemCard.MyParentIsKalemID = MyProje.Bloku(SelB).IsKalemi(SelBIR).ID
                                    AltIsKalemCard.SelectedName = MyProje.Bloku(SelB).IsKalemi(SelBIR).AltIsKalemi(selBlokAlt).Name
                                    AltIsKalemCard.SelectedValue = MyProje.Bloku(SelB).IsKalemi(SelBIR).AltIsKalemi(selBlokAlt).Deger
                                    AltIsKalemCard.SelectedBirim = MyProje.Bloku(SelB).IsKalemi(SelBIR).AltIsKalemi(selBlokAlt).Birim
                                    AltIsKalemCard.SelectedComment = MyProje.Bloku(SelB).IsKalemi(SelBIR).AltIsKalemi(selBlokAlt).Comments
                                    AltIsKalemCard.SelectedMinha = MyProje.Bloku(SelB).IsKalemi(SelBIR).AltIsKalemi(selBlokAlt).Minha

                                    AltIsKalemCard.MyBlokNo = SelB

                                    AltIsKalemCard.MyCallerClass = myCallerClass
                                    AltIsKalemCard.Show()

                                    Debug.Print(CStr(AltIsKalemCard.SelectedValue))
                                    AltIsKalemCard.Press_AutoCalcBut(sender, e)
                                    Debug.Print(CStr(AltIsKalemCard.SelectedValue))
                                    MyProje.Bloku(SelB).IsKalemi(SelBIR).AltIsKalemi(selBlokAlt).Deger =
                                        AltIsKalemCard.SelectedValue


                                    AltIsKalemCard.Close()

                            End Select

                        End If
                    Next

                End If
            Next

            ' Runs once after all sub-items are done. If an exception stops the loop, values
            ' already written stay in MyProje and the tree is not rebuilt.
            RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        Finally
            ' Clears the busy state set before the loop, whether the run finished or failed.
            AppWorking(False)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the selection to the previous sibling. On the first sibling PrevNode is Nothing, which
    ''' clears the selection; with nothing selected the call throws and is logged.
    ''' </summary>
    Private Sub NavBack_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        Try
            Dim seltreenode As TreeNode = TreeView1.SelectedNode
            TreeView1.SelectedNode = seltreenode.PrevNode
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Moves to the next sibling; on the last sibling NextNode is Nothing and the selection is
    ''' cleared.
    ''' </summary>
    Private Sub NavFor_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        Try
            Dim seltreenode As TreeNode = TreeView1.SelectedNode
            TreeView1.SelectedNode = seltreenode.NextNode
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Moves to the parent node; on a root node Parent is Nothing and the selection is cleared.
    ''' </summary>
    Private Sub NavUp_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        Try
            Dim seltreenode As TreeNode = TreeView1.SelectedNode
            TreeView1.SelectedNode = seltreenode.Parent
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Restores a clone of the snapshot and empties UndoProje, so only one step back is possible.
    ''' </summary>
    Private Sub Undo_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        Try
            ' A second Undo finds UndoProje as Nothing, so Clone throws; the error is logged and
            ' MyProje stays as it is.
            MyProje = UndoProje.Clone
            UndoProje = Nothing
            RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from MyProje without changing any data or the undo snapshot.
    ''' </summary>
    Private Sub Yenile_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        Try
            RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

#End Region
End Class
