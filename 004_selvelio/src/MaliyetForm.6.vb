' Button handlers for two cost grids, MGrid1 and MGrid2, that reorder the selected rows, total a
' section and select a section. The data-changing handlers first record an undo snapshot through
' SetUndo_MGrid1 or SetUndo_MGrid2. They then edit the grid, scroll the affected row into view and
' refresh button states through MGrid_Enableds or MGrid2_Enableds. Row moves swap cell contents
' with MGrid1SwapSatir or MGrid2SwapSatir and then shift the selection to follow the data. A
' section starts after a header row whose ID is negative and whose IsTanim value equals the
' selection combo's text, and ends before the next row with ID -66; exceptions are logged through
' AddtoAppDebugger and not rethrown.
Imports Microsoft.Office.Interop
Imports selvelio.DefMod
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form


#Region "Kod"

#Region "Form Var"

#End Region

#Region "MGrid"

#Region "Click Olay Yakalayicilar"
    ''' <summary>
    ''' Moves the selected rows up one step per pass until the first entry of SelectedRows reaches
    ''' index 1, so row 0 is not displaced. Undo is recorded once before the loop, so a single undo
    ''' reverts the whole move. Example: a selection starting at row 5 takes four passes
    ''' (5→4→3→2→1).
    ''' </summary>
    Private Sub FullMoveUp_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullMoveUp_But1.Click
        Try
            SetUndo_MGrid1()

            ' Only the first entry of SelectedRows is tested; the other selected rows move in step
            ' with it.
            While MGrid1.SelectedRows(0).Index <> 1

                ' Swaps each selected row's contents with the row above. The DataGridViewRow
                ' objects stay where they are, so after this loop the selection still sits on the
                ' old positions.
                For Each Row As DataGridViewRow In MGrid1.SelectedRows
                    MGrid1SwapSatir(Row.Index - 1, Row.Index)
                Next
                ' Moves the selection one row up to follow the data that was just swapped there.
                For Each Row As DataGridViewRow In MGrid1.SelectedRows
                    MGrid1.Rows(Row.Index).Selected = False
                    MGrid1.Rows(Row.Index - 1).Selected = True
                Next

                ' Scrolls only when the current row has left the view, and then puts it at the
                ' top.
                If Not MGrid1.CurrentRow.Displayed Then
                    MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
                End If

                ' Refreshes button states after every pass so they track the new position.
                MGrid_Enableds()

            End While

        Catch ex As Exception
            ' The exception is logged with its source, stack trace and message and then swallowed.
            ' The grid stays as far as the move got, and the undo snapshot taken beforehand still
            ' covers it.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Same as the MGrid1 handler: moves MGrid2's selection up until its first selected row is at
    ''' index 1, with one undo snapshot for the whole move.
    ''' </summary>
    Private Sub FullMoveUp_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullMoveUp_But2.Click
        Try
            SetUndo_MGrid2()

            While MGrid2.SelectedRows(0).Index <> 1
                For Each Row As DataGridViewRow In MGrid2.SelectedRows
                    MGrid2SwapSatir(Row.Index - 1, Row.Index)
                Next
                For Each Row As DataGridViewRow In MGrid2.SelectedRows

                    MGrid2.Rows(Row.Index).Selected = False
                    MGrid2.Rows(Row.Index - 1).Selected = True
                Next
                If Not MGrid2.CurrentRow.Displayed Then
                    MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
                End If

                MGrid2_Enableds()
            End While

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
    ''' Moves the selected rows of MGrid1 up by one row. Contents are swapped with the row above,
    ''' then the selection follows them.
    ''' </summary>
    Private Sub MoveUp_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUp_But1.Click
        Try
            SetUndo_MGrid1()

            For Each Row As DataGridViewRow In MGrid1.SelectedRows
                MGrid1SwapSatir(Row.Index - 1, Row.Index)
            Next
            For Each Row As DataGridViewRow In MGrid1.SelectedRows

                MGrid1.Rows(Row.Index).Selected = False
                MGrid1.Rows(Row.Index - 1).Selected = True
            Next

            If Not MGrid1.CurrentRow.Displayed Then
                MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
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
    ''' MGrid2 counterpart of the single-step move up, using its own undo, swap and enable routines.
    ''' </summary>
    Private Sub MoveUp_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUp_But2.Click
        Try
            SetUndo_MGrid2()

            For Each Row As DataGridViewRow In MGrid2.SelectedRows
                MGrid2SwapSatir(Row.Index - 1, Row.Index)
            Next
            For Each Row As DataGridViewRow In MGrid2.SelectedRows

                MGrid2.Rows(Row.Index).Selected = False
                MGrid2.Rows(Row.Index - 1).Selected = True
            Next
            If Not MGrid2.CurrentRow.Displayed Then
                MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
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

    ''' <summary>
    ''' Moves the selected rows down until the first entry of SelectedRows reaches Rows.Count - 2,
    ''' the second-to-last index, so the last row stays in place. Example: with 10 rows the loop
    ''' stops when that row reaches index 8.
    ''' </summary>
    Private Sub FullMoveDown_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullMoveDown_But1.Click
        Try
            SetUndo_MGrid1()

            While MGrid1.SelectedRows(0).Index <> MGrid1.Rows.Count - 2

                ' Swaps each selected row with the row below; the next loop then shifts the
                ' selection to match.
                For Each Row As DataGridViewRow In MGrid1.SelectedRows
                    MGrid1SwapSatir(Row.Index + 1, Row.Index)
                Next
                For Each Row As DataGridViewRow In MGrid1.SelectedRows

                    MGrid1.Rows(Row.Index).Selected = False
                    MGrid1.Rows(Row.Index + 1).Selected = True
                Next
                If Not MGrid1.CurrentRow.Displayed Then
                    MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
                End If

                MGrid_Enableds()

            End While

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
    ''' MGrid2 counterpart of the full move down, with the same Rows.Count - 2 stop and one undo
    ''' snapshot for the whole move.
    ''' </summary>
    Private Sub FullMoveDown_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullMoveDown_But2.Click
        Try
            SetUndo_MGrid2()

            While MGrid2.SelectedRows(0).Index <> MGrid2.Rows.Count - 2
                For Each Row As DataGridViewRow In MGrid2.SelectedRows
                    MGrid2SwapSatir(Row.Index + 1, Row.Index)
                Next
                For Each Row As DataGridViewRow In MGrid2.SelectedRows

                    MGrid2.Rows(Row.Index).Selected = False
                    MGrid2.Rows(Row.Index + 1).Selected = True
                Next
                If Not MGrid2.CurrentRow.Displayed Then
                    MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
                End If

                MGrid2_Enableds()

            End While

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
    ''' Moves the selected rows of MGrid1 down by one row, then shifts the selection down to follow
    ''' the swapped contents.
    ''' </summary>
    Private Sub MoveDown_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDown_But1.Click
        Try
            SetUndo_MGrid1()

            For Each Row As DataGridViewRow In MGrid1.SelectedRows
                MGrid1SwapSatir(Row.Index + 1, Row.Index)
            Next
            For Each Row As DataGridViewRow In MGrid1.SelectedRows

                MGrid1.Rows(Row.Index).Selected = False
                MGrid1.Rows(Row.Index + 1).Selected = True
            Next
            If Not MGrid1.CurrentRow.Displayed Then
                MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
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
    ''' MGrid2 counterpart of the single-step move down.
    ''' </summary>
    Private Sub MoveDown_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDown_But2.Click
        Try
            SetUndo_MGrid2()
            For Each Row As DataGridViewRow In MGrid2.SelectedRows
                MGrid2SwapSatir(Row.Index + 1, Row.Index)
            Next
            For Each Row As DataGridViewRow In MGrid2.SelectedRows

                MGrid2.Rows(Row.Index).Selected = False
                MGrid2.Rows(Row.Index + 1).Selected = True
            Next
            If Not MGrid2.CurrentRow.Displayed Then
                MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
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

    ''' <summary>
    ''' Totals the five amount columns over the lines of the section chosen in Selection_Combo1. The
    ''' totals are written both to the section's header row and to its closing -66 row.
    ''' </summary>
    Private Sub Sum_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sum_But1.Click
        Try
            SetUndo_MGrid1()
            Dim Total_Row, NewTotal_Row As MaliyetSatiriType
            Dim TotKDVTutar, TotKur1Top, TotKur2Top, TotKur1TopKDV, TotKur2TopKDV As Double
            ' -100 marks a bound that has not been found yet.
            Dim UstSatir As Integer = -100
            Dim AltSatir As Integer = -100
            Dim TanimSec1 As Object = Selection_Combo1.Text
            ' A row with a negative ID whose IsTanim matches the combo text sets UstSatir to the
            ' row after it. The next -66 row after that sets AltSatir to the row before it. A
            ' later matching header seen before the -66 row replaces UstSatir, and a -66 row seen
            ' before any header is ignored.
            For Each Row As DataGridViewRow In Me.MGrid1.Rows
                If Row.Cells("ID").Value < 0 And Row.Cells("IsTanim").Value = TanimSec1 Then
                    UstSatir = Row.Index + 1
                End If

                If Row.Cells("ID").Value = -66 Then
                    If UstSatir <> -100 Then AltSatir = Row.Index - 1
                End If
                ' Stops at the first -66 row after the header, so later sections are never
                ' reached.
                If UstSatir <> -100 And AltSatir <> -100 Then Exit For
            Next
            ' Marks the application busy for the summing loop; the catch block clears this again
            ' on failure.
            AppWorking(True)
            ' Example: a header at row 3, lines at rows 4 to 6 and a -66 row at 7 give rows 4 to 6
            ' summed and the totals written to rows 3 and 7. If the header is directly followed by
            ' -66, UstSatir is greater than AltSatir, the loop does not run, and both rows get
            ' zero totals. If no header matches, the loop runs once with i = -100, the
            ' indexer throws, and the catch logs it.
            For i As Integer = UstSatir To AltSatir

                ' Lets the form repaint and handle input between lines.
                Application.DoEvents()
                ' The bar is driven by the position in the section, i - UstSatir + 1, which runs
                ' from 1 to the section's line count.
                If i - UstSatir + 1 <= Math.Abs(AltSatir - UstSatir) + 1 Then PBar1Move(i - UstSatir + 1, 0, Math.Abs(AltSatir - UstSatir) + 1)

                ' Cell values are converted late-bound into Double accumulators, which hold about
                ' 15 significant digits.
                TotKDVTutar += MGrid1.Item("KDVTutar", i).Value
                TotKur1Top += MGrid1.Item("Kur1Top", i).Value
                TotKur2Top += MGrid1.Item("Kur2Top", i).Value
                TotKur1TopKDV += MGrid1.Item("Kur1TopKDV", i).Value
                TotKur2TopKDV += MGrid1.Item("Kur2TopKDV", i).Value
            Next

            ' The header row and the -66 end row are written once after the loop, so they hold
            ' the full section sums, or zero for an empty section.
            MGrid1.Item("KDVTutar", UstSatir - 1).Value = TotKDVTutar
            MGrid1.Item("Kur1Top", UstSatir - 1).Value = TotKur1Top
            MGrid1.Item("Kur2Top", UstSatir - 1).Value = TotKur2Top
            MGrid1.Item("Kur1TopKDV", UstSatir - 1).Value = TotKur1TopKDV
            MGrid1.Item("Kur2TopKDV", UstSatir - 1).Value = TotKur2TopKDV

            ' If a header is found but no -66 row follows, AltSatir stays -100. The loop does not
            ' run and zeros go to the header row, then writing to row -99 throws into the catch.
            MGrid1.Item("KDVTutar", AltSatir + 1).Value = TotKDVTutar
            MGrid1.Item("Kur1Top", AltSatir + 1).Value = TotKur1Top
            MGrid1.Item("Kur2Top", AltSatir + 1).Value = TotKur2Top
            MGrid1.Item("Kur1TopKDV", AltSatir + 1).Value = TotKur1TopKDV
            MGrid1.Item("Kur2TopKDV", AltSatir + 1).Value = TotKur2TopKDV
            AppWorking(False)
            ' Brings the header row into view after the totals are written.
            If Not MGrid1.Rows(UstSatir - 1).Displayed Then
                MGrid1.FirstDisplayedScrollingRowIndex = UstSatir - 1
            End If

            MGrid_Enableds()
        Catch ex As Exception
            ' Clears the busy state before logging, so a failure does not leave the form marked as
            ' working.
            AppWorking(False)
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' MGrid2 counterpart of the section sum. It uses Selection_Combo2 and the ID1, IsTanim1 and
    ''' suffixed amount columns.
    ''' </summary>
    Private Sub Sum_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sum_But2.Click
        Try
            SetUndo_MGrid2()
            Dim Total_Row, NewTotal_Row As MaliyetSatiriType
            Dim TotKDVTutar, TotKur1Top, TotKur2Top, TotKur1TopKDV, TotKur2TopKDV As Double
            Dim UstSatir As Integer = -100
            Dim AltSatir As Integer = -100
            Dim TanimSec1 As Object = Selection_Combo2.Text
            For Each Row As DataGridViewRow In Me.MGrid2.Rows
                If Row.Cells("ID1").Value < 0 And Row.Cells("IsTanim1").Value = TanimSec1 Then
                    UstSatir = Row.Index + 1
                End If

                If Row.Cells("ID1").Value = -66 Then
                    If UstSatir <> -100 Then AltSatir = Row.Index - 1
                End If
                If UstSatir <> -100 And AltSatir <> -100 Then Exit For
            Next
            AppWorking(True)
            ' Here the header and -66 rows are rewritten on every pass with the running totals, so
            ' they end up holding the full sums. For an empty section the loop does not run and
            ' those rows keep their previous values.
            For i As Integer = UstSatir To AltSatir

                Application.DoEvents()
                If i - UstSatir + 1 <= Math.Abs(AltSatir - UstSatir) + 1 Then PBar1Move(i - UstSatir + 1, 0, Math.Abs(AltSatir - UstSatir) + 1)

                TotKDVTutar += MGrid2.Item("KDVTutar1", i).Value
                TotKur1Top += MGrid2.Item("Kur1Top1", i).Value
                TotKur2Top += MGrid2.Item("Kur2Top1", i).Value
                TotKur1TopKDV += MGrid2.Item("Kur1TopKDV1", i).Value
                TotKur2TopKDV += MGrid2.Item("Kur2TopKDV1", i).Value


                MGrid2.Item("KDVTutar1", UstSatir - 1).Value = TotKDVTutar
                MGrid2.Item("Kur1Top1", UstSatir - 1).Value = TotKur1Top
                MGrid2.Item("Kur2Top1", UstSatir - 1).Value = TotKur2Top
                MGrid2.Item("Kur1TopKDV1", UstSatir - 1).Value = TotKur1TopKDV
                MGrid2.Item("Kur2TopKDV1", UstSatir - 1).Value = TotKur2TopKDV

                MGrid2.Item("KDVTutar1", AltSatir + 1).Value = TotKDVTutar
                MGrid2.Item("Kur1Top1", AltSatir + 1).Value = TotKur1Top
                MGrid2.Item("Kur2Top1", AltSatir + 1).Value = TotKur2Top
                MGrid2.Item("Kur1TopKDV1", AltSatir + 1).Value = TotKur1TopKDV
                MGrid2.Item("Kur2TopKDV1", AltSatir + 1).Value = TotKur2TopKDV

            Next
            AppWorking(False)
            If Not MGrid2.Rows(UstSatir - 1).Displayed Then
                MGrid2.FirstDisplayedScrollingRowIndex = UstSatir - 1
            End If

            MGrid2_Enableds()
        Catch ex As Exception
            AppWorking(False)
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Selects exactly the lines of the section chosen in Selection_Combo1, using the same header
    ''' and -66 search as the sum handler. No values change, so no undo snapshot is taken.
    ''' </summary>
    Private Sub Select_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_But1.Click

        Try

            Dim NewPrevRow, PrevRow As MaliyetSatiriType
            Dim UstSatir As Long = -100
            Dim AltSatir As Long = -100
            Dim TanimSec1 As Object = Selection_Combo1.Text
            ' Clears every selection first, so only the section's lines remain selected.
            For Each Row As DataGridViewRow In Me.MGrid1.Rows
                Row.Selected = False
            Next
            For Each Row As DataGridViewRow In Me.MGrid1.Rows
                If Row.Cells("ID").Value < 0 And Row.Cells("IsTanim").Value = TanimSec1 Then
                    UstSatir = Row.Index + 1
                End If

                If Row.Cells("ID").Value = -66 Then
                    If UstSatir <> -100 Then AltSatir = Row.Index - 1
                End If
                If UstSatir <> -100 And AltSatir <> -100 Then Exit For
            Next
            ' The Long bounds are converted to Integer for the row indexer. If no header matches,
            ' i starts at -100 and the indexer throws into the catch, with the selection already
            ' cleared. If no -66 row follows the header, the loop does not run.
            For i As Long = UstSatir To AltSatir

                MGrid1.Rows(i).Selected = True

                ' Each selected row that is off screen is scrolled to the top. For a section
                ' longer than the view, the last such row ends up first on screen.
                If Not MGrid1.Rows(i).Displayed Then
                    MGrid1.FirstDisplayedScrollingRowIndex = i
                End If

            Next
            ' Refreshes button states for the new selection.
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
#End Region

#End Region

#Region "SplitContainer Details"

#End Region

#End Region
End Class
