' Handlers for the cost form's two grids, MGrid1 and MGrid2: a descending sort of the selected
' MGrid2 rows, one-step and full moves of the selected rows up or down, and summing a titled group
' of MGrid1 rows into its header and closing rows. Moves swap each selected row with its neighbour
' through MGrid1SwapSatir or MGrid2SwapSatir, then shift the selection so it follows the moved
' content. Each handler takes an undo snapshot with SetUndo_MGrid1 or SetUndo_MGrid2 before
' changing rows, and calls MGrid_Enableds or MGrid2_Enableds after changing them. Every handler
' catches all exceptions and writes them to AddtoAppDebugger without rethrowing. System.Math is
' imported for the Abs call in the progress-bar arithmetic.
Imports System.Math

Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reorders only the selected MGrid2 rows among themselves, using the rev comparer for the
    ''' column whose header text equals SelSorter2.Text. Rows outside the selection are not read or
    ''' written.
    ''' </summary>
    Private Sub SortZA_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortZA_But2.Click
        Try
            ' CheckSel_Mgrid2 decides whether the selection may be sorted. When it returns False,
            ' the user gets the error box and the handler returns before anything changes.
            If Not CheckSel_Mgrid2() Then
                MessageBox.Show("Bu dizme işlemi iki farklı başlık altındaki terimlerin ve başlık satırlarının kendisininde terim olarak dizilmesine yol açacaktır, maliyet tablosunun stabilitesinin bozulmaması için bu işlem program tarafından iptal edilmiştir." & ControlChars.NewLine & _
                   "Satır seçmek için maliyet formunda sol üstte bulunan 'çoktan seçmeli seçenek' ile tabloda olan başlıklardan birini seçip ve yanındaki 'Seç' butonunu kullanabilirsiniz", "Program Tarafından Dizme İşlemine Müdahele", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The undo snapshot is taken after the selection check, so a refused sort leaves the
            ' undo state untouched.
            SetUndo_MGrid2()
            Dim mCalc() As MaliyetSatiriType
            ' With no rows selected, nothing is read or written, and only the undo snapshot and
            ' MGrid2_Enableds take effect.
            If MGrid2.SelectedRows.Count <> 0 Then
                ReDim mCalc(MGrid2.SelectedRows.Count - 1)
                Dim rowIdx() As Integer = SelectedIndexesBottomUp(MGrid2)
                ' The selected row indexes are kept and put in bottom-up order for the write-back
                ' loop, so each sorted value lands in one of the originally selected slots. For
                ' example, selected rows 4, 7 and 9 receive the three sorted values in those three
                ' slots.
                For i As Int64 = 0 To mCalc.Length - 1
                    ' mCalc is filled in the same bottom-up order as rowIdx, so before sorting
                    ' mCalc(0) holds the bottom selected row.
                    AddFromMGrid2(rowIdx(i), mCalc(i))
                Next
                ' The Case values are evaluated at run time in order, and the first header text
                ' equal to SelSorter2.Text wins. Array.Sort is not stable, so rows with equal keys
                ' may change places relative to each other.
                Select Case SelSorter2.Text
                    Case MGrid2.Columns("ID1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByIDrev)
                    Case MGrid2.Columns("wID1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortBywIDrev)
                    Case MGrid2.Columns("IsTanim1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByIsTanimrev)
                    Case MGrid2.Columns("Comment1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByCommentrev)
                    Case MGrid2.Columns("Birim1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByBirimrev)
                    Case MGrid2.Columns("Miktar1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByMiktarrev)
                    Case MGrid2.Columns("MalzemeBRM1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByMalzemeBRMrev)
                    Case MGrid2.Columns("IsciBRM1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByIsciBRMrev)
                    Case MGrid2.Columns("MalzemeFCT1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByMalzemeFCTrev)
                    Case MGrid2.Columns("IsciFCT1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByIsciFCTrev)
                    Case MGrid2.Columns("KDV1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByKDVrev)
                    Case MGrid2.Columns("KDVTutar1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByKDVTutarrev)
                    Case MGrid2.Columns("Kur1FCT1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByKur1FCTrev)
                    Case MGrid2.Columns("Kur2FCT1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByKur2FCTrev)
                    Case MGrid2.Columns("Kur1Top1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByKur1Toprev)
                    Case MGrid2.Columns("Kur2Top1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByKur2Toprev)
                    Case MGrid2.Columns("Kur1TopKDV1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByKur1TopKDVrev)
                    Case MGrid2.Columns("Kur2TopKDV1").HeaderText
                        Array.Sort(mCalc, New MaliyetSatiriType.SortByKur2TopKDVrev)
                    Case Else
                        ' When the chosen text matches no column header, the handler returns
                        ' before any write-back and before MGrid2_Enableds. The rows are
                        ' unchanged, but the undo snapshot has already been taken.
                        Exit Sub
                End Select
                ' Values are written to the saved row indexes, bottom row first, so the ascending
                ' rev comparers leave the rows in descending order from top to bottom.
                For i As Int64 = 0 To mCalc.Length - 1
                    SetTOMGrid2(rowIdx(i), mCalc(i))
                Next
            End If
            MGrid2_Enableds()
        Catch ex As Exception
            ' The exception is logged as source, stack trace and message, and is not rethrown.
            ' Rows already written by SetTOMGrid2 keep their new values.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the single-step move until the topmost selected row sits at index 1.
    ''' </summary>
    Private Sub FullMoveUp_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FullMoveUp_But1.Click
        Try
            ' The snapshot is taken once, before the loop, not once per pass.
            SetUndo_MGrid1()
            ' TopSelectedIndex returns -1 when nothing is selected, so the loop is skipped.
            ' Stopping at 1 means row 0 is never swapped. For example, a top selected row at index
            ' 4 takes three passes.
            While TopSelectedIndex(MGrid1) > 1
                For Each row As DataGridViewRow In MGrid1.SelectedRows
                    ' Each selected row is swapped with the row directly above it, in the order
                    ' SelectedRows enumerates them.
                    MGrid1SwapSatir(row.Index - 1, row.Index)
                Next
                ' The selection is moved up one row so it stays on the moved content, and the next
                ' loop check then sees the new positions.
                For Each row As DataGridViewRow In MGrid1.SelectedRows
                    MGrid1.Rows(row.Index).Selected = False
                    MGrid1.Rows(row.Index - 1).Selected = True
                Next
                ' The grid scrolls only when the current row is off-screen, and it puts that row
                ' at the top of the view.
                If Not MGrid1.CurrentRow.Displayed Then MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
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
    ''' Finds the smallest index among the selected rows, whatever order SelectedRows lists them in.
    ''' For example, rows 7, 4 and 9 give 4. With no selection it returns -1.
    ''' </summary>
    Private Function TopSelectedIndex(ByVal grid As DataGridView) As Int32
        Dim top As Int32 = -1
        For Each row As DataGridViewRow In grid.SelectedRows
            ' -1 means nothing has been seen yet, so the first selected row is always taken.
            If top = -1 OrElse row.Index < top Then top = row.Index
        Next
        Return top
    End Function
    ''' <summary>
    ''' The selected rows' indexes from the bottom row up, whatever order SelectedRows lists them
    ''' in. The sorts write their sorted items to these rows in this order.
    ''' </summary>
    Private Function SelectedIndexesBottomUp(ByVal grid As DataGridView) As Integer()
        ' The LINQ query projects the row indexes, and the ascending sort followed by Reverse
        ' gives descending order. For example, 7, 4 and 9 become 9, 7 and 4. An empty selection
        ' gives an empty array.
        Dim idx() As Integer = (From row As DataGridViewRow In grid.SelectedRows Select row.Index).ToArray
        Array.Sort(idx)
        Array.Reverse(idx)
        Return idx
    End Function
    Private Sub FullMoveUp_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FullMoveUp_But2.Click
        Try
            ' Same loop as FullMoveUp_But1_Click, applied to MGrid2 through MGrid2SwapSatir and
            ' MGrid2_Enableds.
            SetUndo_MGrid2()
            While TopSelectedIndex(MGrid2) > 1
                For Each row As DataGridViewRow In MGrid2.SelectedRows
                    MGrid2SwapSatir(row.Index - 1, row.Index)
                Next
                For Each row As DataGridViewRow In MGrid2.SelectedRows
                    MGrid2.Rows(row.Index).Selected = False
                    MGrid2.Rows(row.Index - 1).Selected = True
                Next
                If Not MGrid2.CurrentRow.Displayed Then MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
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
    Private Sub MoveUp_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveUp_But1.Click
        Try
            ' One pass of the step that FullMoveUp_But1_Click repeats, so each selected row moves
            ' up by one.
            SetUndo_MGrid1()
            For Each row As DataGridViewRow In MGrid1.SelectedRows
                MGrid1SwapSatir(row.Index - 1, row.Index)
            Next
            For Each row As DataGridViewRow In MGrid1.SelectedRows
                MGrid1.Rows(row.Index).Selected = False
                MGrid1.Rows(row.Index - 1).Selected = True
            Next
            If Not MGrid1.CurrentRow.Displayed Then MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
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
    Private Sub MoveUp_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveUp_But2.Click
        Try
            ' The same single upward step on MGrid2.
            SetUndo_MGrid2()
            For Each row As DataGridViewRow In MGrid2.SelectedRows
                MGrid2SwapSatir(row.Index - 1, row.Index)
            Next
            For Each row As DataGridViewRow In MGrid2.SelectedRows
                MGrid2.Rows(row.Index).Selected = False
                MGrid2.Rows(row.Index - 1).Selected = True
            Next
            If Not MGrid2.CurrentRow.Displayed Then MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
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
    Private Sub FullMoveDown_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FullMoveDown_But1.Click
        Try
            SetUndo_MGrid1()
            ' The loop ends when the row at SelectedRows(0) reaches Rows.Count - 2, the
            ' second-to-last index. For example, with 10 rows it stops at index 8. With nothing
            ' selected, SelectedRows(0) throws and the catch block logs it.
            While MGrid1.SelectedRows(0).Index <> MGrid1.Rows.Count - 2
                For Each row As DataGridViewRow In MGrid1.SelectedRows
                    ' Mirrors the upward move: each selected row is swapped with the row directly
                    ' below it.
                    MGrid1SwapSatir(row.Index + 1, row.Index)
                Next
                For Each row As DataGridViewRow In MGrid1.SelectedRows
                    MGrid1.Rows(row.Index).Selected = False
                    ' The selection moves down one row to follow the moved content.
                    MGrid1.Rows(row.Index + 1).Selected = True
                Next
                If Not MGrid1.CurrentRow.Displayed Then MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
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
    Private Sub FullMoveDown_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FullMoveDown_But2.Click
        Try
            SetUndo_MGrid2()
            ' The same downward loop on MGrid2, with the same stop rule based on SelectedRows(0).
            While MGrid2.SelectedRows(0).Index <> MGrid2.Rows.Count - 2
                For Each row As DataGridViewRow In MGrid2.SelectedRows
                    MGrid2SwapSatir(row.Index + 1, row.Index)
                Next
                For Each row As DataGridViewRow In MGrid2.SelectedRows
                    MGrid2.Rows(row.Index).Selected = False
                    MGrid2.Rows(row.Index + 1).Selected = True
                Next
                If Not MGrid2.CurrentRow.Displayed Then MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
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
    Private Sub MoveDown_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveDown_But1.Click
        Try
            ' One pass of the step that FullMoveDown_But1_Click repeats, so each selected row
            ' moves down by one.
            SetUndo_MGrid1()
            For Each row As DataGridViewRow In MGrid1.SelectedRows
                MGrid1SwapSatir(row.Index + 1, row.Index)
            Next
            For Each row As DataGridViewRow In MGrid1.SelectedRows
                MGrid1.Rows(row.Index).Selected = False
                MGrid1.Rows(row.Index + 1).Selected = True
            Next
            If Not MGrid1.CurrentRow.Displayed Then MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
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
    Private Sub MoveDown_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveDown_But2.Click
        Try
            ' The same single downward step on MGrid2.
            SetUndo_MGrid2()
            For Each row As DataGridViewRow In MGrid2.SelectedRows
                MGrid2SwapSatir(row.Index + 1, row.Index)
            Next
            For Each row As DataGridViewRow In MGrid2.SelectedRows
                MGrid2.Rows(row.Index).Selected = False
                MGrid2.Rows(row.Index + 1).Selected = True
            Next
            If Not MGrid2.CurrentRow.Displayed Then MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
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
    Private Sub Sum_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sum_But1.Click
        Try
            ' Locates the group titled by Selection_Combo1, adds up five total columns over its
            ' rows, and writes the sums to the group's header and closing rows.
            SetUndo_MGrid1()
            ' -100 is the "not found" marker for both group bounds.
            Dim iGroup1 As Int32 = -100
            Dim iGroup2 As Int32 = -100
            ' Declared as Object, so the comparison with the cell value below is late-bound.
            Dim tmpsel As Object = Selection_Combo1.Text

            'Selected Grup Bulunarak Satir Indeksleri Bulunur
            For Each row1 As DataGridViewRow In MGrid1.Rows
                ' A header row is one with a negative ID whose IsTanim equals the combo text, and
                ' the group starts on the next row. And evaluates both sides, unlike AndAlso.
                If row1.Cells("ID").Value < 0 And row1.Cells("IsTanim").Value = tmpsel Then
                    iGroup1 = row1.Index + 1
                End If
                ' The first row with ID -66 after a header closes the group, and the group ends on
                ' the row before it. For example, a header at 3 and a -66 row at 8 give rows 4 to
                ' 7.
                If row1.Cells("ID").Value = -66 AndAlso iGroup1 <> -100 Then
                    iGroup2 = row1.Index - 1
                End If
                ' The scan stops at the first closing row once a start has been found.
                If iGroup1 <> -100 And iGroup2 <> -100 Then
                    Exit For
                End If
            Next

            ' Only the start is checked here. If no -66 row follows, iGroup2 stays -100, the loop
            ' below does not run, and the write to row -99 throws into the catch block.
            If iGroup1 = -100 Then
                MessageBox.Show("Seçilen başlık tabloda bulunamadı.", "Toplama", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Double holds about fifteen significant digits for the running totals.
            Dim KDVTutar As Double
            Dim Kur1Top As Double
            Dim Kur2Top As Double
            Dim Kur1TopKDV As Double
            Dim Kur2TopKDV As Double

            'PBar Baslangici
            AppWorking(True)
            'DataGridView o araligindaki toplanir
            For i As Int32 = iGroup1 To iGroup2
                ' DoEvents lets the progress bar repaint during the loop, and it also lets other
                ' queued UI events run mid-sum.
                Application.DoEvents()
                ' The first argument counts from 1 at the first group row, and the last is the
                ' group's row count. For rows 4 to 7 it passes 1 through 4 with 4.
                PBar1Move(i - iGroup1 + 1, 0, Abs(iGroup2 - iGroup1) + 1)

                ' Each cell value is converted to Double by late binding and added to its running
                ' total.
                KDVTutar += MGrid1.Item("KDVTutar", i).Value
                Kur1Top += MGrid1.Item("Kur1Top", i).Value
                Kur2Top += MGrid1.Item("Kur2Top", i).Value
                Kur1TopKDV += MGrid1.Item("Kur1TopKDV", i).Value
                Kur2TopKDV += MGrid1.Item("Kur2TopKDV", i).Value
            Next

            ' The header and footer are written once after the loop with the full sums, so an
            ' empty group gets zero totals. For example, items 5, 7 and 3 give 15 in both rows.
            MGrid1.Item("KDVTutar", iGroup1 - 1).Value = KDVTutar
            ' iGroup1 - 1 is the matched header row.
            MGrid1.Item("Kur1Top", iGroup1 - 1).Value = Kur1Top
            MGrid1.Item("Kur2Top", iGroup1 - 1).Value = Kur2Top
            MGrid1.Item("Kur1TopKDV", iGroup1 - 1).Value = Kur1TopKDV
            MGrid1.Item("Kur2TopKDV", iGroup1 - 1).Value = Kur2TopKDV

            ' iGroup2 + 1 is the closing -66 row.
            MGrid1.Item("KDVTutar", iGroup2 + 1).Value = KDVTutar
            MGrid1.Item("Kur1Top", iGroup2 + 1).Value = Kur1Top
            MGrid1.Item("Kur2Top", iGroup2 + 1).Value = Kur2Top
            MGrid1.Item("Kur1TopKDV", iGroup2 + 1).Value = Kur1TopKDV
            MGrid1.Item("Kur2TopKDV", iGroup2 + 1).Value = Kur2TopKDV
            'Pbar Sonlanir
            AppWorking(False)

            ' Scrolls so the group's header row is visible.
            If Not MGrid1.Rows(iGroup1 - 1).Displayed Then MGrid1.FirstDisplayedScrollingRowIndex = iGroup1 - 1
            MGrid_Enableds()
        Catch ex As Exception
            ' AppWorking is switched off here as well, so a failure during the sum does not leave
            ' the working state on.
            AppWorking(False)
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

End Class
