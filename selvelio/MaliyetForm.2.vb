' Maintains the two cost grids, MGrid1 and MGrid2, through paired helpers that do the same work on
' each grid. The helpers switch the grids between a fast editing layout and auto-sized display,
' and colour computed cells by comparing stored values with the row type's recalculations. They
' also enable or disable each grid's toolbar buttons from the current selection and undo state,
' and snapshot a grid's rows into allRows or allRows2 for undo. EditMode(True) suspends layout,
' and only EditMode(False) resumes it, so the two calls must be paired. Every helper catches its
' own exceptions and writes them to AddtoAppDebugger instead of rethrowing.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing True suspends layout and turns off all automatic column, row and header sizing, so
    ''' many cell changes do not cause repeated measuring. Passing False restores sizing to all
    ''' cells and headers and then resumes layout, which is the only place the suspension is undone.
    ''' </summary>
    Private Sub MGrid1EditMode(ByVal e As Boolean)
        If e Then
            MGrid1.SuspendLayout()
            MGrid1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            MGrid1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            MGrid1.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Else
            MGrid1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            MGrid1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            MGrid1.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
            MGrid1.ResumeLayout()
        End If
    End Sub
    ''' <summary>
    ''' Same toggle as MGrid1EditMode, applied to MGrid2.
    ''' </summary>
    Private Sub MGrid2EditMode(ByVal e As Boolean)
        If e Then
            MGrid2.SuspendLayout()
            MGrid2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            MGrid2.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            MGrid2.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Else
            MGrid2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            MGrid2.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            MGrid2.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
            MGrid2.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Reads row pRowIndex into a fresh MaliyetSatiriType through AddFromMGrid1. It then checks
    ''' each stored computed column (KDV amount, and both currency totals with and without KDV)
    ''' against the matching Auto_ recalculation of that row. Cells that differ are coloured red and
    ''' cells that match are coloured black.
    ''' </summary>
    Private Sub MGrid1_CheckAutoValues(ByVal pRowIndex As Integer)
        Try
            Dim mRow As New MaliyetSatiriType
            Dim mIndex As Integer
            mIndex = pRowIndex
            AddFromMGrid1(pRowIndex, mRow)
            ' IDs strictly between -700 and 0 get MalHeadForeColor on all five columns and skip
            ' the comparison. For example, ID -5 takes this branch, while IDs 0, 12, -700 and -701
            ' are all checked against their recalculations.
            If mRow.ID < 0 And mRow.ID > -700 Then
                MGrid1.Item("KDVTutar", mIndex).Style.ForeColor = MalHeadForeColor
                MGrid1.Item("Kur1Top", mIndex).Style.ForeColor = MalHeadForeColor
                MGrid1.Item("Kur2Top", mIndex).Style.ForeColor = MalHeadForeColor
                MGrid1.Item("Kur1TopKDV", mIndex).Style.ForeColor = MalHeadForeColor
                MGrid1.Item("Kur2TopKDV", mIndex).Style.ForeColor = MalHeadForeColor
            Else
                ' The test is plain equality, so a stored value that differs from Auto_KDVTutar by
                ' any amount is shown red.
                If Not mRow.KDVTutar = mRow.Auto_KDVTutar() Then
                    MGrid1.Item("KDVTutar", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid1.Item("KDVTutar", mIndex).Style.ForeColor = Color.Black
                End If
                If Not mRow.Kur1Top = mRow.Auto_Kur1Top() Then
                    MGrid1.Item("Kur1Top", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid1.Item("Kur1Top", mIndex).Style.ForeColor = Color.Black
                End If
                If Not mRow.Kur1TopKDV = mRow.Auto_Kur1TopKDV() Then
                    MGrid1.Item("Kur1TopKDV", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid1.Item("Kur1TopKDV", mIndex).Style.ForeColor = Color.Black
                End If
                If Not mRow.Kur2Top = mRow.Auto_Kur2Top() Then
                    MGrid1.Item("Kur2Top", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid1.Item("Kur2Top", mIndex).Style.ForeColor = Color.Black
                End If
                If Not mRow.Kur2TopKDV = mRow.Auto_Kur2TopKDV() Then
                    MGrid1.Item("Kur2TopKDV", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid1.Item("Kur2TopKDV", mIndex).Style.ForeColor = Color.Black
                End If
            End If
        Catch ex As Exception
            ' Failures are logged rather than rethrown, so colours set before the failing step
            ' stay in place and the caller carries on.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of MGrid1_CheckAutoValues for MGrid2, whose column names carry a trailing "1" and
    ''' whose row is read through AddFromMGrid2.
    ''' </summary>
    Private Sub MGrid2_CheckAutoValues(ByVal pRowIndex As Integer)
        Try
            Dim mRow As New MaliyetSatiriType
            Dim mIndex As Integer
            mIndex = pRowIndex
            AddFromMGrid2(pRowIndex, mRow)
            ' Same header-row range as in MGrid1: IDs from -699 to -1 get MalHeadForeColor, and
            ' every other ID is compared.
            If mRow.ID < 0 And mRow.ID > -700 Then
                MGrid2.Item("KDVTutar1", mIndex).Style.ForeColor = MalHeadForeColor
                MGrid2.Item("Kur1Top1", mIndex).Style.ForeColor = MalHeadForeColor
                MGrid2.Item("Kur2Top1", mIndex).Style.ForeColor = MalHeadForeColor
                MGrid2.Item("Kur1TopKDV1", mIndex).Style.ForeColor = MalHeadForeColor
                MGrid2.Item("Kur2TopKDV1", mIndex).Style.ForeColor = MalHeadForeColor
            Else
                If Not mRow.KDVTutar = mRow.Auto_KDVTutar() Then
                    MGrid2.Item("KDVTutar1", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid2.Item("KDVTutar1", mIndex).Style.ForeColor = Color.Black
                End If
                If Not mRow.Kur1Top = mRow.Auto_Kur1Top() Then
                    MGrid2.Item("Kur1Top1", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid2.Item("Kur1Top1", mIndex).Style.ForeColor = Color.Black
                End If
                If Not mRow.Kur1TopKDV = mRow.Auto_Kur1TopKDV() Then
                    MGrid2.Item("Kur1TopKDV1", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid2.Item("Kur1TopKDV1", mIndex).Style.ForeColor = Color.Black
                End If
                If Not mRow.Kur2Top = mRow.Auto_Kur2Top() Then
                    MGrid2.Item("Kur2Top1", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid2.Item("Kur2Top1", mIndex).Style.ForeColor = Color.Black
                End If
                If Not mRow.Kur2TopKDV = mRow.Auto_Kur2TopKDV() Then
                    MGrid2.Item("Kur2TopKDV1", mIndex).Style.ForeColor = Color.Red
                Else
                    MGrid2.Item("Kur2TopKDV1", mIndex).Style.ForeColor = Color.Black
                End If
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
    ''' Recomputes the enabled state of every MGrid1 toolbar button from scratch, so it can be
    ''' called after any selection or data change without tracking earlier state.
    ''' </summary>
    Private Sub MGrid_Enableds()
        Try
            ' Undo is offered whenever a snapshot exists in allRows, including an empty one.
            If IsNothing(allRows) Then
                Undo_But1.Enabled = False
            Else
                Undo_But1.Enabled = True
            End If
            ' Selecting and summing both need an entry chosen in Selection_Combo1.
            If Selection_Combo1.SelectedIndex = -1 Then
                Select_But1.Enabled = False
                Sum_But1.Enabled = False
            Else
                Select_But1.Enabled = True
                Sum_But1.Enabled = True
            End If
            ' Deleting and sorting need at least one selected row.
            If MGrid1.SelectedRows.Count <= 0 Then
                Sil_But1.Enabled = False
                SelSorter.Enabled = False
                SortAZ_But1.Enabled = False
                SortZA_But1.Enabled = False
            Else
                Sil_But1.Enabled = True
                SelSorter.Enabled = True
                SortAZ_But1.Enabled = True
                SortZA_But1.Enabled = True
            End If
            ' Move buttons need exactly one selected row that is neither the first nor the last
            ' row, which keeps Index - 1 and Index + 1 inside the grid.
            If MGrid1.SelectedRows.Count = 1 Then
                If MGrid1.SelectedRows(0).Index = MGrid1.RowCount - 1 Or MGrid1.SelectedRows(0).Index = 0 Then
                    FullMoveUp_But1.Enabled = False
                    MoveUp_But1.Enabled = False
                    MoveDown_But1.Enabled = False
                    FullMoveDown_But1.Enabled = False
                ElseIf MGrid1.Item("ID", MGrid1.SelectedRows(0).Index + 1).Value > 0 And MGrid1.Item("ID", MGrid1.SelectedRows(0).Index - 1).Value > 0 Then
                    FullMoveUp_But1.Enabled = True
                    MoveUp_But1.Enabled = True
                    MoveDown_But1.Enabled = True
                    FullMoveDown_But1.Enabled = True
                ElseIf MGrid1.Item("ID", MGrid1.SelectedRows(0).Index + 1).Value < -700 And MGrid1.Item("ID", MGrid1.SelectedRows(0).Index - 1).Value < -700 Then
                    FullMoveUp_But1.Enabled = True
                    MoveUp_But1.Enabled = True
                    MoveDown_But1.Enabled = True
                    FullMoveDown_But1.Enabled = True
                Else
                    FullMoveUp_But1.Enabled = False
                    MoveUp_But1.Enabled = False
                    MoveDown_But1.Enabled = False
                    FullMoveDown_But1.Enabled = False
                End If
            Else
                FullMoveUp_But1.Enabled = False
                MoveUp_But1.Enabled = False
                MoveDown_But1.Enabled = False
                FullMoveDown_But1.Enabled = False
            End If
            ' Refreshing and reloading needs an item selected in SelRel_But1.
            If SelRel_But1.SelectedIndex = -1 Then
                RefreshLoad_But1.Enabled = False
            Else
                RefreshLoad_But1.Enabled = True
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
    ''' Mirror of MGrid_Enableds for MGrid2: it uses the "2" controls, allRows2 as the undo snapshot
    ''' and the "ID1" column for the neighbour checks.
    ''' </summary>
    Private Sub MGrid2_Enableds()
        Try
            If IsNothing(allRows2) Then
                Undo_But2.Enabled = False
            Else
                Undo_But2.Enabled = True
            End If
            If Selection_Combo2.SelectedIndex = -1 Then
                Select_But2.Enabled = False
                Sum_But2.Enabled = False
            Else
                Select_But2.Enabled = True
                Sum_But2.Enabled = True
            End If
            If MGrid2.SelectedRows.Count <= 0 Then
                Sil_But2.Enabled = False
                SelSorter2.Enabled = False
                SortAZ_But2.Enabled = False
                SortZA_But2.Enabled = False
            Else
                Sil_But2.Enabled = True
                SelSorter2.Enabled = True
                SortAZ_But2.Enabled = True
                SortZA_But2.Enabled = True
            End If
            ' Same rule as for MGrid1: exactly one selected row, not at either end, with
            ' neighbours that are both positive or both below -700.
            If MGrid2.SelectedRows.Count = 1 Then
                If MGrid2.SelectedRows(0).Index = MGrid2.RowCount - 1 Or MGrid2.SelectedRows(0).Index = 0 Then
                    FullMoveUp_But2.Enabled = False
                    MoveUp_But2.Enabled = False
                    MoveDown_But2.Enabled = False
                    FullMoveDown_But2.Enabled = False
                ElseIf MGrid2.Item("ID1", MGrid2.SelectedRows(0).Index + 1).Value > 0 And MGrid2.Item("ID1", MGrid2.SelectedRows(0).Index - 1).Value > 0 Then
                    FullMoveUp_But2.Enabled = True
                    MoveUp_But2.Enabled = True
                    MoveDown_But2.Enabled = True
                    FullMoveDown_But2.Enabled = True
                ElseIf MGrid2.Item("ID1", MGrid2.SelectedRows(0).Index + 1).Value < -700 And MGrid2.Item("ID1", MGrid2.SelectedRows(0).Index - 1).Value < -700 Then
                    FullMoveUp_But2.Enabled = True
                    MoveUp_But2.Enabled = True
                    MoveDown_But2.Enabled = True
                    FullMoveDown_But2.Enabled = True
                Else
                    FullMoveUp_But2.Enabled = False
                    MoveUp_But2.Enabled = False
                    MoveDown_But2.Enabled = False
                    FullMoveDown_But2.Enabled = False
                End If
            Else
                FullMoveUp_But2.Enabled = False
                MoveUp_But2.Enabled = False
                MoveDown_But2.Enabled = False
                FullMoveDown_But2.Enabled = False
            End If
            If SelRel_But2.SelectedIndex = -1 Then
                RefreshLoad_But2.Enabled = False
            Else
                RefreshLoad_But2.Enabled = True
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
    ''' Replaces any earlier MGrid1 snapshot with the grid's current rows. The array is sized to
    ''' Rows.Count so that CopyTo fills it exactly; for example, 10 rows give ReDim allRows(9),
    ''' which has 10 slots.
    ''' </summary>
    Private Sub SetUndo_MGrid1()
        Try
            ' With an empty grid, Rows.Count - 1 is -1, which makes a zero-length array. That
            ' array is still not Nothing, so MGrid_Enableds will enable Undo_But1.
            ReDim allRows(MGrid1.Rows.Count - 1)
            MGrid1.Rows.CopyTo(allRows, 0)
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
    ''' Same snapshot as SetUndo_MGrid1, taken from MGrid2 into allRows2, which MGrid2_Enableds
    ''' checks to enable Undo_But2.
    ''' </summary>
    Private Sub SetUndo_MGrid2()
        Try
            ReDim allRows2(MGrid2.Rows.Count - 1)
            MGrid2.Rows.CopyTo(allRows2, 0)
        Catch ex As Exception
            ' A failed copy is only logged, so allRows2 may already have been resized by the ReDim
            ' above.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

End Class
