' Event handlers on the main form that edit, recalculate and navigate the project model `MyProje`
' through `TreeView1`. Each editing handler first saves a clone of `MyProje` into `UndoProje`. It
' then turns the `Name` keys of the selected node and its ancestors into array indexes with
' `NumberOfKey`, opens a card form on that element, and writes results back. The depth of a node
' therefore matches the nesting of the model (`Bloku`, `Dairesi`, `Kati`, `Odasi`, `IsKalemi`,
' `AltIsKalemi`, or `KabaInsaati`, `KabaInsIsı`, `IsKalemi`). There is a single undo level,
' because each edit overwrites `UndoProje` and Undo clears it. Every handler catches exceptions
' and writes them to `AddtoAppDebugger` instead of showing them.
Imports Microsoft.Win32
Imports Microsoft.Office.Interop

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits the transport (`Nakliye`) data of a rough-construction work item. The selected node is
    ''' the work item and its parent is the `KabaInsaati` entry, so both indexes come from those two
    ''' node names. The tree is not refreshed here; `Yenile_But` can do that.
    ''' </summary>
    Private Sub KabaIsNakliyeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaIsNakliyeEdit.Click
        Try
            ' Snapshot taken before any change so that `Undo_But1` can restore the state as it was
            ' before this edit.
            UndoProje = MyProje.Clone
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim ObjNo As Long = NumberOfKey(SelectedNode.Name)
            Dim KabaInsNo As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim NakliyeForm As New NakliyeCard
            With NakliyeForm
                .CallerClass = "KabaINS"
                ' The form receives the work item itself together with the caller tag `"KabaINS"`.
                .CallerKabaInsIs = MyProje.KabaInsaati(KabaInsNo).KabaInsIsı(ObjNo)
                ' An existing `Nakliye` is handed to the form only when one is set; otherwise the
                ' form starts from whatever `MyNakliye` it holds itself.
                If Not IsNothing(MyProje.KabaInsaati(KabaInsNo).KabaInsIsı(ObjNo).Nakliye) Then
                    .MyNakliye = MyProje.KabaInsaati(KabaInsNo).KabaInsIsı(ObjNo).Nakliye
                End If
                Call .ShowDialog()
                ' The form's `MyNakliye` is stored back whatever the dialog result was. It is read
                ' here, before the `Dispose` on the next line.
                MyProje.KabaInsaati(KabaInsNo).KabaInsIsı(ObjNo).Nakliye = .MyNakliye
                .Dispose()
            End With
        Catch ex As Exception
            ' The exception is logged as four lines and then swallowed. Any change already made to
            ' `MyProje` stays, while `UndoProje` still holds the state from before the edit.
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the brick (`Tugla`) card for a node three levels deep: the brick, its `Daire`, then
    ''' its `Blok`.
    ''' </summary>
    Private Sub TuglaEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuglaEdit.Click
        Try
            UndoProje = MyProje.Clone
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim ObjNo As Long = NumberOfKey(SelectedNode.Name)
            Dim ParentNo As Long = NumberOfKey(SelectedNode.Parent.Name)
            ' The grandparent node gives the block index, and the parent gives the index of the
            ' apartment inside that block.
            Dim BlockParentNo As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)

            Dim TuglaForm As New TuglaCard
            With TuglaForm
                .SelTugla = MyProje.Bloku(BlockParentNo).Dairesi(ParentNo).Tuglasi(ObjNo)
                ' Nothing is read back from the form after the dialog; the tree is rebuilt
                ' afterwards from `MyProje` as it now stands.
                .ShowDialog()
                .Dispose()
            End With
            Call RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the pipe list of a work-item line (`IsKalemi`) that sits under a `KabaInsIsı` node,
    ''' which in turn sits under a `KabaInsaati` node.
    ''' </summary>
    Private Sub BuzBoruEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuzBoruEdit.Click
        Try
            UndoProje = MyProje.Clone
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim ObjNo As Long = NumberOfKey(SelectedNode.Name)
            Dim ParentNo As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim KabaInsNo As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)

            With MyProje.KabaInsaati(KabaInsNo).KabaInsIsı(ParentNo).IsKalemi(ObjNo)
                ' The form is built with the current `BuzBorusu` array, so it opens showing the
                ' pipes already stored.
                Dim BuzBoruForm As New BuzBoruCard(.BuzBorusu)
                BuzBoruForm.ShowDialog()
                ' The model changes only when the dialog is confirmed with OK; any other result
                ' leaves both the array and the count as they were.
                If BuzBoruForm.DialogResult = Windows.Forms.DialogResult.OK Then
                    ReDim .BuzBorusu(BuzBoruForm.SelBuzBoru.Length - 1)
                    ' The stored array is replaced by the form's `SelBuzBoru`. If that is
                    ' `Nothing`, `Length` throws on the line above, the exception is logged, and
                    ' the line keeps its old pipes.
                    .BuzBorusu = BuzBoruForm.SelBuzBoru
                    ' The count is kept equal to the array length. For example, three selected
                    ' pipes give `BuzBoruAdet = 3`, and an empty selection gives 0.
                    .BuzBoruAdet = .BuzBorusu.Length
                End If
                BuzBoruForm.Dispose()
            End With

            Call RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the foundation figures of a `KabaInsaati` entry, which is selected directly as its own
    ''' node.
    ''' </summary>
    Private Sub KabaEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaEdit.Click
        Try
            UndoProje = MyProje.Clone
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim ObjNo As Long = NumberOfKey(SelectedNode.Name)

            With MyProje.KabaInsaati(ObjNo)
                ' The name is passed in for display along with five measurements.
                Dim KabaInsForm As New KabaInsCard(.Name, .TemelAlan, .TemelCevre, .TemelKalinlik, .BlokajKalinlik, .ToprakAltiPerdeAlan)
                KabaInsForm.ShowDialog()
                ' On OK only the five measurements are copied back; `.Name` is never overwritten.
                ' The tree is not refreshed, since no node text is taken from these values here.
                If KabaInsForm.DialogResult = Windows.Forms.DialogResult.OK Then
                    .TemelAlan = KabaInsForm.sTemelAlan
                    .TemelCevre = KabaInsForm.sTemelCevre
                    .TemelKalinlik = KabaInsForm.sTemelKalinlik
                    .BlokajKalinlik = KabaInsForm.sBlokajKalinlik
                    .ToprakAltiPerdeAlan = KabaInsForm.sToprakAltiPerdeAlan
                End If
                KabaInsForm.Dispose()
            End With

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reruns the automatic calculation of every sub-item (`AltIsKalem`) under each work item
    ''' (`IsKalem`) that is a direct child of the selected node. Both menu items share this handler.
    ''' Node types are recognised by `TypeOfKey` on the node name, and other child types are
    ''' skipped.
    ''' </summary>
    Private Sub AllCalcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdaAllCalcMenuItem.Click, Daire2AllCalcMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim Node As TreeNode
            Dim Child As TreeNode
            Dim CallerClass As String
            ' Sets the busy state, which the `Finally` block below clears even when an exception
            ' cuts the loop short. If that happens, items already processed keep their new values.
            AppWorking(True)
            For Each Node In SelectedNode.Nodes
                ' Lets the form repaint and process messages between items, so the progress bar
                ' stays visible while the loop runs.
                Application.DoEvents()
                ' The progress bar goes from 0 to the number of children, advanced by each child's
                ' position. For example, with 8 children the sixth child reports 5 of 8.
                PBar1Move(Node.Index, 0, SelectedNode.Nodes.Count)
                If TypeOfKey(Node.Name) = "IsKalem" Then
                    ' Each processed node is really selected in the tree, so selection-change
                    ' handlers fire and the last processed node stays selected until the refresh.
                    TreeView1.SelectedNode = Node
                    For Each Child In Node.Nodes
                        Application.DoEvents()
                        If TypeOfKey(Child.Name) = "AltIsKalem" Then
                            TreeView1.SelectedNode = Child
                            Dim ChildNode As TreeNode = TreeView1.SelectedNode
                            Dim ChildLevel As Long = ChildNode.Level

                            ' The depth of the sub-item tells which container owns its parent work
                            ' item. Depth 3 is a block, with the block at tree level 1. Each extra
                            ' level adds one more ancestor: apartment, then floor, then room. A
                            ' sub-item at level 5, for instance, resolves its parent as the work
                            ' item, then the floor, then the apartment, then the block.
                            Select Case ChildLevel
                                Case 6
                                    CallerClass = "oda"
                                    Dim ObjNo As Long = NumberOfKey(ChildNode.Name)
                                    Dim ParentIsKalemNo As Long = NumberOfKey(ChildNode.Parent.Name)
                                    Dim OdaNo As Long = NumberOfKey(ChildNode.Parent.Parent.Name)
                                    Dim KatNo As Long = NumberOfKey(ChildNode.Parent.Parent.Parent.Name)
                                    Dim DaireNo As Long = NumberOfKey(ChildNode.Parent.Parent.Parent.Parent.Name)
                                    Dim BlokNo As Long = NumberOfKey(ChildNode.Parent.Parent.Parent.Parent.Parent.Name)
                                    ' `AltIsKalemCard` is the shared default form instance, so any
                                    ' field not set in a branch keeps the value from its previous
                                    ' use. The block branch, for example, leaves `MyDaireNo`
                                    ' unchanged.
                                    With AltIsKalemCard
                                        ' The card is loaded with the stored name, value, unit,
                                        ' comment and `Minha` flag of the sub-item, plus the
                                        ' container indexes it needs for its calculation.
                                        .MyParentIsKalemID = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).Odasi(OdaNo).IsKalemi(ParentIsKalemNo).ID
                                        .SelectedName = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).Odasi(OdaNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Name
                                        .SelectedValue = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).Odasi(OdaNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Deger
                                        .SelectedBirim = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).Odasi(OdaNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Birim
                                        .SelectedComment = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).Odasi(OdaNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Comments
                                        .SelectedMinha = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).Odasi(OdaNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Minha
                                        .MyBlokNo = BlokNo
                                        .MyDaireNo = DaireNo
                                        .MyKatNo = KatNo
                                        .MyOdaNo = OdaNo
                                        .MyCallerClass = CallerClass
                                        .Show()
                                        ' The card is shown without being modal, and its
                                        ' auto-calculate button is pressed from code. Only the
                                        ' resulting `SelectedValue` is written back to `Deger`;
                                        ' the other fields loaded into the card are not saved.
                                        .Press_AutoCalcBut(sender, e)
                                        MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).Odasi(OdaNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Deger = .SelectedValue
                                        .Close()
                                    End With
                                Case 5
                                    CallerClass = "kat"
                                    Dim ObjNo As Long = NumberOfKey(ChildNode.Name)
                                    Dim ParentIsKalemNo As Long = NumberOfKey(ChildNode.Parent.Name)
                                    Dim KatNo As Long = NumberOfKey(ChildNode.Parent.Parent.Name)
                                    Dim DaireNo As Long = NumberOfKey(ChildNode.Parent.Parent.Parent.Name)
                                    Dim BlokNo As Long = NumberOfKey(ChildNode.Parent.Parent.Parent.Parent.Name)
                                    With AltIsKalemCard
                                        .MyParentIsKalemID = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).IsKalemi(ParentIsKalemNo).ID
                                        .SelectedName = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Name
                                        .SelectedValue = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Deger
                                        .SelectedBirim = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Birim
                                        .SelectedComment = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Comments
                                        .SelectedMinha = MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Minha
                                        .MyBlokNo = BlokNo
                                        .MyDaireNo = DaireNo
                                        .MyKatNo = KatNo
                                        .MyCallerClass = CallerClass
                                        .Show()
                                        .Press_AutoCalcBut(sender, e)
                                        MyProje.Bloku(BlokNo).Dairesi(DaireNo).Kati(KatNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Deger = .SelectedValue
                                        .Close()
                                    End With
                                Case 4
                                    CallerClass = "daire"
                                    Dim ObjNo As Long = NumberOfKey(ChildNode.Name)
                                    Dim ParentIsKalemNo As Long = NumberOfKey(ChildNode.Parent.Name)
                                    Dim DaireNo As Long = NumberOfKey(ChildNode.Parent.Parent.Name)
                                    Dim BlokNo As Long = NumberOfKey(ChildNode.Parent.Parent.Parent.Name)
                                    With AltIsKalemCard
                                        .MyParentIsKalemID = MyProje.Bloku(BlokNo).Dairesi(DaireNo).IsKalemi(ParentIsKalemNo).ID
                                        .SelectedName = MyProje.Bloku(BlokNo).Dairesi(DaireNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Name
                                        .SelectedValue = MyProje.Bloku(BlokNo).Dairesi(DaireNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Deger
                                        .SelectedBirim = MyProje.Bloku(BlokNo).Dairesi(DaireNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Birim
                                        .SelectedComment = MyProje.Bloku(BlokNo).Dairesi(DaireNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Comments
                                        .SelectedMinha = MyProje.Bloku(BlokNo).Dairesi(DaireNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Minha
                                        .MyBlokNo = BlokNo
                                        .MyDaireNo = DaireNo
                                        .MyCallerClass = CallerClass
                                        .Show()
                                        .Press_AutoCalcBut(sender, e)
                                        MyProje.Bloku(BlokNo).Dairesi(DaireNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Deger = .SelectedValue
                                        .Close()
                                    End With
                                Case 3
                                    CallerClass = "blok"
                                    Dim ObjNo As Long = NumberOfKey(ChildNode.Name)
                                    Dim ParentIsKalemNo As Long = NumberOfKey(ChildNode.Parent.Name)
                                    Dim BlokNo As Long = NumberOfKey(ChildNode.Parent.Parent.Name)
                                    With AltIsKalemCard
                                        .MyParentIsKalemID = MyProje.Bloku(BlokNo).IsKalemi(ParentIsKalemNo).ID
                                        .SelectedName = MyProje.Bloku(BlokNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Name
                                        .SelectedValue = MyProje.Bloku(BlokNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Deger
                                        .SelectedBirim = MyProje.Bloku(BlokNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Birim
                                        .SelectedComment = MyProje.Bloku(BlokNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Comments
                                        .SelectedMinha = MyProje.Bloku(BlokNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Minha
                                        .MyBlokNo = BlokNo
                                        .MyCallerClass = CallerClass
                                        .Show()
                                        .Press_AutoCalcBut(sender, e)
                                        MyProje.Bloku(BlokNo).IsKalemi(ParentIsKalemNo).AltIsKalemi(ObjNo).Deger = .SelectedValue
                                        .Close()
                                    End With
                                ' Sub-items at any other depth are left unchanged.
                                Case Else
                                    Exit Select
                            End Select
                        End If
                    Next
                End If
            Next
            ' The tree is rebuilt once, after all items are done, so the nodes show the
            ' recalculated values.
            Call RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        Finally
            AppWorking(False)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selection to the previous sibling. On the first sibling `PrevNode` is `Nothing`,
    ''' which clears the selection. With nothing selected, the access throws, and the exception is
    ''' only logged.
    ''' </summary>
    Private Sub NavBack_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavBack_But1.Click
        Try
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            TreeView1.SelectedNode = SelectedNode.PrevNode
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selection to the next sibling. After the last sibling the selection is cleared,
    ''' because `NextNode` returns `Nothing`.
    ''' </summary>
    Private Sub NavFor_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavFor_But1.Click
        Try
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            TreeView1.SelectedNode = SelectedNode.NextNode
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selection to the parent node. On a root node the parent is `Nothing`, so the
    ''' selection is cleared.
    ''' </summary>
    Private Sub NavUp_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavUp_But1.Click
        Try
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            TreeView1.SelectedNode = SelectedNode.Parent
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the single saved snapshot. It is cloned again so that later edits do not change a
    ''' copy that is still referenced elsewhere.
    ''' </summary>
    Private Sub Undo_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Undo_But1.Click
        Try
            MyProje = UndoProje.Clone
            ' Clearing the snapshot makes undo a one-step action. A second Undo calls `Clone` on
            ' `Nothing`; the exception is logged and `MyProje` is left as it is.
            UndoProje = Nothing
            Call RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from `MyProje` without changing the model. This is useful after the
    ''' handlers above that do not refresh on their own.
    ''' </summary>
    Private Sub Yenile_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Yenile_But.Click
        Try
            Call RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

End Class
