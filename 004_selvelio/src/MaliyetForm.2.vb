' Handles the buttons and mouse actions of two parallel cost grids, MGrid1 and MGrid2. These
' actions add a row at the current position, delete selected rows, undo one step, save the grid
' contents into MyProje, and edit a cell value through a TB_Calc popup. Each grid has its own undo
' field, allRows for MGrid1 and allRows2 for MGrid2, which its Undo button reads. The add, delete,
' cell-edit and right-click paths call SetUndo_MGrid1 or SetUndo_MGrid2 before they change the
' grid. Most handlers catch exceptions and write the source, stack trace and message to
' AddtoAppDebugger instead of rethrowing, so a failed step leaves the grid as far as it got.
Imports System.Drawing


Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows that Undo_But1_Click re-adds to MGrid1 after clearing it. Nothing means there is
    ''' nothing to undo.
    ''' </summary>
    Dim allRows() As DataGridViewRow
    ''' <summary>
    ''' Same role for MGrid2, read only by Undo_But2_Click.
    ''' </summary>
    Dim allRows2() As DataGridViewRow
#Region "BUTONLAR"
    ''' <summary>
    ''' Appends a new row at the end of MGrid1, then moves it up one step at a time until it sits at
    ''' the current row's index. Afterwards it re-runs the auto values for every row.
    ''' </summary>
    Private Sub Ekle_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ekle_But1.Click
        Try
            Dim dgrw As DataGridViewRow
            Dim drw As DataGridViewRow

            SetUndo_MGrid1()
            AddTOMGrid1(Nothing)
            MGrid1EditMode(True)
            ' Clears every selection so that only the new last row is selected, because the loop
            ' below moves whatever rows are selected.
            For Each dgrw In MGrid1.Rows
                dgrw.Selected = False
            Next

            MGrid1.Rows(MGrid1.Rows.Count - 1).Selected = True


            ' For example, with new row index 5 and current row index 2: swap 4/5 and select 4,
            ' swap 3/4 and select 3, swap 2/3 and select 2, then stop. If CurrentRow is Nothing,
            ' the comparison throws and the handler's Catch logs it.
            While CBool(MGrid1.SelectedRows(0).Index <> MGrid1.CurrentRow.Index)
                For Each drw In MGrid1.SelectedRows
                    MGrid1SwapSatir(drw.Index - 1, drw.Index)
                Next

                ' Moves the selection up one row so that the next comparison and swap follow the
                ' moving row.
                For Each drw In MGrid1.SelectedRows
                    MGrid1.Rows(drw.Index).Selected = False
                    MGrid1.Rows(drw.Index - 1).Selected = True
                Next
                ' Scrolls so the current row stays visible while rows shift under it.
                If Not (MGrid1.CurrentRow.Displayed) Then
                    MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
                End If
                MGrid_Enableds()
            End While


            ' Every row index is passed, not just the new one, because each row between the
            ' current row and the end has moved down by one.
            For Each dgrw In MGrid1.Rows
                MGrid1_CheckAutoValues(dgrw.Index)
            Next


            MGrid1EditMode(False)
            MGrid1.Refresh()
            MGrid_Enableds()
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
    ''' Same steps as Ekle_But1_Click, applied to MGrid2 with MGrid2SwapSatir,
    ''' MGrid2_CheckAutoValues and MGrid2_Enableds.
    ''' </summary>
    Private Sub Ekle_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ekle_But2.Click
        Try
            Dim dgrw As DataGridViewRow
            Dim drw As DataGridViewRow

            SetUndo_MGrid2()
            AddTOMGrid2(Nothing)
            MGrid2EditMode(True)
            For Each dgrw In MGrid2.Rows
                dgrw.Selected = False
            Next

            MGrid2.Rows(MGrid2.Rows.Count - 1).Selected = True


            While CBool(MGrid2.SelectedRows(0).Index <> MGrid2.CurrentRow.Index)
                For Each drw In MGrid2.SelectedRows
                    MGrid2SwapSatir(drw.Index - 1, drw.Index)
                Next

                For Each drw In MGrid2.SelectedRows
                    MGrid2.Rows(drw.Index).Selected = False
                    MGrid2.Rows(drw.Index - 1).Selected = True
                Next
                If Not (MGrid2.CurrentRow.Displayed) Then
                    MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
                End If
                MGrid2_Enableds()
            End While


            For Each dgrw In MGrid2.Rows
                MGrid2_CheckAutoValues(dgrw.Index)
            Next


            MGrid2EditMode(False)
            MGrid2.Refresh()
            MGrid2_Enableds()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub Sil_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sil_But1.Click
        Try
            SetUndo_MGrid1()
            ' When only cells are selected, selects the row of the first selected cell so it is
            ' deleted. With nothing selected, no rows are removed.
            If MGrid1.SelectedRows.Count = 0 And MGrid1.SelectedCells.Count > 0 Then
                MGrid1.Rows(MGrid1.SelectedCells(0).RowIndex).Selected = True
            End If
            For Each drow As DataGridViewRow In MGrid1.SelectedRows
                MGrid1.Rows.Remove(drow)
            Next
            ' Rebuilds the selection combo items after the rows are gone.
            SelectionCombo1_SetItems()

            MGrid_Enableds()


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
    ''' Same steps as Sil_But1_Click for MGrid2 and its combo.
    ''' </summary>
    Private Sub Sil_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sil_But2.Click
        Try
            SetUndo_MGrid2()
            If MGrid2.SelectedRows.Count = 0 And MGrid2.SelectedCells.Count > 0 Then
                MGrid2.Rows(MGrid2.SelectedCells(0).RowIndex).Selected = True
            End If
            For Each drow As DataGridViewRow In MGrid2.SelectedRows
                MGrid2.Rows.Remove(drow)
            Next
            SelectionCombo2_SetItems()
            MGrid2_Enableds()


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
    ''' Replaces all MGrid1 rows with the saved allRows, then drops the saved rows. If allRows is
    ''' Nothing, nothing happens.
    ''' </summary>
    Private Sub Undo_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Undo_But1.Click
        Try
            If Not (IsNothing(allRows)) Then
                ClearMGrid1()
                For Each dgrw As DataGridViewRow In allRows
                    MGrid1.Rows.Add(dgrw)
                Next
                ' Resetting to Nothing makes a second click do nothing until a new snapshot is
                ' stored.
                allRows = Nothing

                SelectionCombo1_SetItems()

                MGrid_Enableds()

            End If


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
    ''' Same restore as Undo_But1_Click, using allRows2 and MGrid2.
    ''' </summary>
    Private Sub Undo_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Undo_But2.Click
        Try
            If Not (IsNothing(allRows2)) Then
                ClearMGrid2()
                For Each dgrw As DataGridViewRow In allRows2
                    MGrid2.Rows.Add(dgrw)
                Next
                allRows2 = Nothing
                SelectionCombo2_SetItems()
                MGrid2_Enableds()
            End If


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
    ''' Copies MGrid1 into MyInceMaliyet, then stores it on MyProje.InceMaliyet. Only the assignment
    ''' is inside Try, so an exception from MGrid1ToMyInceMaliyet is not caught here.
    ''' </summary>
    Private Sub Save_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Save_But1.Click
        MGrid1ToMyInceMaliyet()
        Try
            MyProje.InceMaliyet = MyInceMaliyet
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
    ''' Same as Save_But1_Click, with MGrid2, MyKabaMaliyet and MyProje.KabaMaliyet.
    ''' </summary>
    Private Sub Save_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Save_But2.Click
        MGrid2ToMyKabaMaliyet()
        Try
            MyProje.KabaMaliyet = MyKabaMaliyet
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

#Region "TABLA İŞLEMLERİ"
    ''' <summary>
    ''' Every in-place cell edit in MGrid1 calls SetUndo_MGrid1 before the value changes.
    ''' </summary>
    Private Sub MGrid1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles MGrid1.CellBeginEdit
        SetUndo_MGrid1()
    End Sub
    Private Sub MGrid2_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles MGrid2.CellBeginEdit
        SetUndo_MGrid2()
    End Sub
    ''' <summary>
    ''' Any click updates the row label through SetToLabelSatir1. A right-click with a selection
    ''' opens TB_Calc at the cursor to edit the first selected cell.
    ''' </summary>
    Private Sub MGrid1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MGrid1.MouseClick
        Try
            Dim sonuc As Double
            SetToLabelSatir1()

            If e.Button = Windows.Forms.MouseButtons.Right And MGrid1.SelectedCells.Count <> 0 Then
                SetUndo_MGrid1()

                ' A value that CDbl can't convert raises an exception, which is caught below, and
                ' no popup opens.
                sonuc = CDbl(MGrid1.SelectedCells(0).Value)

                Dim konum As Point = Cursor.Position
                Dim xx As New TB_Calc(konum.X, konum.Y, sonuc.ToString())
                xx.ShowDialog()
                If xx.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' The result is stored as Single, so it keeps less precision than the Double
                    ' that was shown in the popup.
                    MGrid1.SelectedCells(0).Value = CSng(xx.ReturnValue)
                End If
                ' Calls the CellEndEdit handler directly for the first selected cell, with that
                ' cell as sender. It runs whether the dialog returned OK or was cancelled.
                Dim ee As New DataGridViewCellEventArgs(MGrid1.SelectedCells(0).ColumnIndex, MGrid1.SelectedCells(0).RowIndex)
                MGrid1_CellEndEdit(MGrid1.SelectedCells(0), ee)

            End If
            MGrid_Enableds()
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
    ''' Same as MGrid1_MouseClick, using SetToLabelSatir2, SetUndo_MGrid2 and MGrid2_CellEndEdit.
    ''' </summary>
    Private Sub MGrid2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MGrid2.MouseClick

        Try
            Dim sonuc As Double
            SetToLabelSatir2()

            If e.Button = Windows.Forms.MouseButtons.Right And MGrid2.SelectedCells.Count <> 0 Then
                SetUndo_MGrid2()

                sonuc = CDbl(MGrid2.SelectedCells(0).Value)

                Dim konum As Point = Cursor.Position
                Dim xx As New TB_Calc(konum.X, konum.Y, sonuc.ToString())
                xx.ShowDialog()
                If xx.DialogResult = Windows.Forms.DialogResult.OK Then
                    MGrid2.SelectedCells(0).Value = CSng(xx.ReturnValue)
                End If
                Dim ee As New DataGridViewCellEventArgs(MGrid2.SelectedCells(0).ColumnIndex, MGrid2.SelectedCells(0).RowIndex)
                MGrid2_CellEndEdit(MGrid2.SelectedCells(0), ee)

            End If
            MGrid2_Enableds()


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
