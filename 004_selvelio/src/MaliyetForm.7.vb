' Handles section editing, font styling and print setup for a cost form with two grids, MGrid1 (ID
' column) and MGrid2 (ID1 column). Both grids treat a row whose ID is between -700 and 0,
' exclusive, as a section header, and that test bounds the fill buttons and picks the bold font.
' In MGrid2 a row with ID1 = -66 also closes a section for range selection. Fill handlers snapshot
' undo state first and replay each written cell through the grid's CellEndEdit handler. Print and
' preview buttons reset the shared drIndex and SayfaNo counters, and BeginPrint and EndPrint reset
' them again around every print job.
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Print counters shared across handlers: every print or preview button and both BeginPrint and
    ''' EndPrint set drIndex to 0 and SayfaNo to 1, so a preview run never leaves them advanced for
    ''' a later real print.
    ''' </summary>
    Dim drIndex As Integer
    Dim SayfaNo As Integer
    ''' <summary>
    ''' Fonts copied from the MDIMain styling controls in FontBut_Click and applied per row: bold
    ''' for header rows, otherwise by even or odd row index.
    ''' </summary>
    Dim MalHeadFont As System.Drawing.Font
    Dim MalOddLineFont As System.Drawing.Font
    Dim MalEvenLineFont As System.Drawing.Font

    ''' <summary>
    ''' Selects every MGrid2 row of the section named in Selection_Combo2, meaning the rows after
    ''' the matching header and before the next ID1 = -66 row. For example, a matching header at row
    ''' 4 and a -66 row at row 9 select rows 5 to 8.
    ''' </summary>
    Private Sub Select_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_But2.Click
        Try
            ' -100 is the "not found yet" marker for both bounds.
            Dim FromRowIndex As Long = -100
            Dim ToRowIndex As Long = -100
            Dim Index As Long
            Dim SectionName As Object = Selection_Combo2.Text

            Dim row As DataGridViewRow
            ' Clears any earlier selection so only the new section stays selected.
            For Each row In MGrid2.Rows
                row.Selected = False
            Next

            For Each row In MGrid2.Rows
                ' A later header with the same name moves the start again, until both bounds are
                ' set.
                If row.Cells("ID1").Value < 0 And row.Cells("IsTanim1").Value = SectionName Then
                    FromRowIndex = row.Index + 1
                End If
                ' A -66 row counts only after the start is found, so an earlier section's
                ' terminator is ignored.
                If row.Cells("ID1").Value = -66 Then
                    If FromRowIndex <> -100 Then
                        ToRowIndex = row.Index - 1
                    End If
                End If
                If FromRowIndex <> -100 And ToRowIndex <> -100 Then Exit For
            Next

            ' Any rows between the bounds are selected, including other header rows. Scrolling to
            ' each hidden row keeps the selection in view as it is built.
            For Index = FromRowIndex To ToRowIndex
                MGrid2.Rows(Index).Selected = True
                If Not MGrid2.Rows(Index).Displayed Then
                    MGrid2.FirstDisplayedScrollingRowIndex = Index
                End If
            Next

            MGrid2_Enableds()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies the single selected MGrid1 cell's value upward into the same column, one row at a
    ''' time, stopping below the nearest header row or at row 0. For example, selecting row 5 with a
    ''' header at row 2 fills rows 4 and 3.
    ''' </summary>
    Private Sub FillUp_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillUp_But1.Click
        Dim ind As Integer
        Try
            ' Taken before any cell is written, so the whole fill can be undone as one step.
            SetUndo_MGrid1()
            If MGrid1.SelectedCells.Count = 1 Then
                ' ind is still 0 here, so this reads the row of the first (and only) selected
                ' cell.
                ind = MGrid1.SelectedCells.Item(ind).RowIndex
                ' A nonzero ind counts as True, so the loop ends once row 0 has been filled.
                While ind
                    ' Looks one row ahead: a header above means the section boundary is reached,
                    ' and the header itself is never overwritten.
                    If MGrid1("ID", ind - 1).Value < 0 And MGrid1("ID", ind - 1).Value > -700 Then
                        Exit While
                    End If
                    ind -= 1
                    MGrid1(MGrid1.SelectedCells(0).ColumnIndex, ind).Value = MGrid1.SelectedCells(0).Value
                    ' Runs the same end-of-edit logic a manual edit of this cell would trigger, so
                    ' any values derived from it are refreshed row by row.
                    MGrid1_CellEndEdit(MGrid1(MGrid1.SelectedCells(0).ColumnIndex, ind), New System.Windows.Forms.DataGridViewCellEventArgs(MGrid1(MGrid1.SelectedCells(0).ColumnIndex, ind).ColumnIndex, ind))
                End While
            End If
            MGrid_Enableds()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same upward fill as FillUp_But1_Click, applied to MGrid2 and its ID1 column. In this grid
    ''' the -66 terminator rows also fall in the header range, so they stop the fill too.
    ''' </summary>
    Private Sub FillUp_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillUp_But2.Click
        Dim ind As Integer
        Try
            SetUndo_MGrid2()
            If MGrid2.SelectedCells.Count = 1 Then
                ind = MGrid2.SelectedCells.Item(ind).RowIndex
                While ind
                    If MGrid2("ID1", ind - 1).Value < 0 And MGrid2("ID1", ind - 1).Value > -700 Then
                        Exit While
                    End If
                    ind -= 1
                    MGrid2(MGrid2.SelectedCells(0).ColumnIndex, ind).Value = MGrid2.SelectedCells(0).Value
                    MGrid2_CellEndEdit(MGrid2(MGrid2.SelectedCells(0).ColumnIndex, ind), New System.Windows.Forms.DataGridViewCellEventArgs(MGrid2(MGrid2.SelectedCells(0).ColumnIndex, ind).ColumnIndex, ind))
                End While
            End If
            MGrid2_Enableds()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies the single selected MGrid1 cell's value downward until the row below is a header or
    ''' the last grid row is reached. For example, selecting row 3 with the next header at row 7
    ''' fills rows 4 to 6.
    ''' </summary>
    Private Sub FillDown_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillDown_But1.Click
        Dim ind As Integer
        Try
            SetUndo_MGrid1()
            If MGrid1.SelectedCells.Count = 1 Then
                ind = MGrid1.SelectedCells.Item(ind).RowIndex
                ' The last row index (Rows.Count - 1) ends the loop, so ind + 1 never goes past
                ' the grid.
                While ind <> MGrid1.Rows.Count - 1
                    If MGrid1("ID", ind + 1).Value < 0 And MGrid1("ID", ind + 1).Value > -700 Then
                        Exit While
                    End If
                    ind += 1
                    MGrid1(MGrid1.SelectedCells(0).ColumnIndex, ind).Value = MGrid1.SelectedCells(0).Value
                    MGrid1_CellEndEdit(MGrid1(MGrid1.SelectedCells(0).ColumnIndex, ind), New System.Windows.Forms.DataGridViewCellEventArgs(MGrid1(MGrid1.SelectedCells(0).ColumnIndex, ind).ColumnIndex, ind))
                End While
            End If
            MGrid_Enableds()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Downward fill for MGrid2, using the ID1 header test. Each written cell is passed through
    ''' MGrid2_CellEndEdit, the same as a manual edit.
    ''' </summary>
    Private Sub FillDown_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillDown_But2.Click
        Dim ind As Integer
        Try
            SetUndo_MGrid2()
            If MGrid2.SelectedCells.Count = 1 Then
                ind = MGrid2.SelectedCells.Item(ind).RowIndex
                While ind <> MGrid2.Rows.Count - 1
                    If MGrid2("ID1", ind + 1).Value < 0 And MGrid2("ID1", ind + 1).Value > -700 Then
                        Exit While
                    End If
                    ind += 1
                    MGrid2(MGrid2.SelectedCells(0).ColumnIndex, ind).Value = MGrid2.SelectedCells(0).Value
                    MGrid2_CellEndEdit(MGrid2(MGrid2.SelectedCells(0).ColumnIndex, ind), New System.Windows.Forms.DataGridViewCellEventArgs(MGrid2(MGrid2.SelectedCells(0).ColumnIndex, ind).ColumnIndex, ind))
                End While
            End If
            MGrid2_Enableds()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Selection_Combo1 and Selection_Combo2 refresh their grid's enabled state both on click and
    ''' on selection change.
    ''' </summary>
    Private Sub Selection_Combo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Selection_Combo1.Click
        MGrid_Enableds()
    End Sub

    Private Sub Selection_Combo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Selection_Combo2.Click
        MGrid2_Enableds()
    End Sub

    Private Sub Selection_Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Selection_Combo1.SelectedIndexChanged
        MGrid_Enableds()
    End Sub

    Private Sub Selection_Combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Selection_Combo2.SelectedIndexChanged
        MGrid2_Enableds()
    End Sub

    ''' <summary>
    ''' Lets the user choose one font for both grids: odd and even rows get the chosen font, and
    ''' header rows get a bold copy. Every row of MGrid1 and MGrid2 is then restyled with a progress
    ''' bar. The dialog result is not checked. After Cancel, FontDialog1.Font still holds the seed
    ''' font, so the rows are restyled with the existing font.
    ''' </summary>
    Private Sub FontBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontBut1.Click, FontBut2.Click
        Dim ind As Integer
        Try
            ' Seeding the dialog with the current odd-line font makes the dialog open on the font
            ' already in use.
            FontDialog1.Font = MDIMain.MalOddLine.Font
            FontDialog1.ShowDialog()
            MDIMain.MalOddLine.Font = FontDialog1.Font
            MDIMain.MalEvenLine.Font = FontDialog1.Font
            ' The bold header font is built from the chosen font rather than picked on its own.
            MDIMain.MalHeadFont_Label.Font = New Drawing.Font(FontDialog1.Font, FontStyle.Bold)
            MalHeadFont = MDIMain.MalHeadFont_Label.Font
            MalOddLineFont = MDIMain.MalOddLine.Font
            MalEvenLineFont = MDIMain.MalEvenLine.Font

            ' AppWorking and the edit-mode calls bracket the restyle and are switched back off in
            ' reverse order after both grids are done.
            AppWorking(True)
            MGrid1EditMode(True)
            MGrid2EditMode(True)

            For ind = 0 To MGrid1.Rows.Count - 1
                PBar1Move(ind, 0, MGrid1.Rows.Count - 1)

                ' Headers take priority over the even and odd striping. Row parity comes from the
                ' grid index, not from position within a section.
                If MGrid1.Rows(ind).Cells("ID").Value < 0 And MGrid1.Rows(ind).Cells("ID").Value > -700 Then
                    MGrid1.Rows(ind).DefaultCellStyle.Font = MalHeadFont
                ElseIf ind Mod 2 = 0 Then
                    MGrid1.Rows(ind).DefaultCellStyle.Font = MalEvenLineFont
                Else
                    MGrid1.Rows(ind).DefaultCellStyle.Font = MalOddLineFont
                End If
            Next
            MGrid1.Refresh()

            For ind = 0 To MGrid2.Rows.Count - 1
                PBar1Move(ind, 0, MGrid2.Rows.Count - 1)

                If MGrid2.Rows(ind).Cells("ID1").Value < 0 And MGrid2.Rows(ind).Cells("ID1").Value > -700 Then
                    MGrid2.Rows(ind).DefaultCellStyle.Font = MalHeadFont
                ElseIf ind Mod 2 = 0 Then
                    MGrid2.Rows(ind).DefaultCellStyle.Font = MalEvenLineFont
                Else
                    MGrid2.Rows(ind).DefaultCellStyle.Font = MalOddLineFont
                End If
            Next
            MGrid2.Refresh()

            MGrid1EditMode(False)
            MGrid2EditMode(False)
            AppWorking(False)

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when Tex exactly matches the text of a ticked item in IncePrintCols_Check. The
    ''' match is ordinal and case-sensitive. Otherwise the function falls through to the Boolean
    ''' default, False.
    ''' </summary>
    Private Function IsInIncePrintCols_Check(ByVal Tex As String) As Boolean
        Dim ind As Integer
        Try
            For ind = 0 To IncePrintCols_Check.CheckedItems.Count - 1
                If String.Equals(Tex, IncePrintCols_Check.CheckedItems(ind).ToString) Then
                    IsInIncePrintCols_Check = True
                    Exit Function
                End If
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same test against KabaPrintCols_Check, the column list built from MGrid2.
    ''' </summary>
    Private Function IsInKabaPrintCols_Check(ByVal Tex As String) As Boolean
        Dim ind As Integer
        Try
            For ind = 0 To KabaPrintCols_Check.CheckedItems.Count - 1
                If String.Equals(Tex, KabaPrintCols_Check.CheckedItems(ind).ToString) Then
                    IsInKabaPrintCols_Check = True
                    Exit Function
                End If
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fills the column checklist from MGrid1's header texts, leaving out "ID" and "wID". It only
    ''' runs while the list is empty, so the user's ticks survive later tab switches, but columns
    ''' added afterwards are not picked up.
    ''' </summary>
    Private Sub IncePrintColsCheck_Set()
        Dim col As DataGridViewColumn
        Try
            If IncePrintCols_Check.Items.Count = 0 Then
                For Each col In MGrid1.Columns
                    If col.HeaderText <> "ID" And col.HeaderText <> "wID" Then
                        IncePrintCols_Check.Items.Add(col.HeaderText)
                    End If
                Next
            End If
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the MGrid2 column checklist the same way, also only once.
    ''' </summary>
    Private Sub KabaPrintColsCheck_Set()
        Dim col As DataGridViewColumn
        Try
            If KabaPrintCols_Check.Items.Count = 0 Then
                For Each col In MGrid2.Columns
                    If col.HeaderText <> "ID" And col.HeaderText <> "wID" Then
                        KabaPrintCols_Check.Items.Add(col.HeaderText)
                    End If
                Next
            End If
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Applies the form's default layout: color, landscape orientation, 100-hundredths-of-an-inch
    ''' (1 inch) margins on every side, and A4 paper.
    ''' </summary>
    Private Sub SetDefaultPageSetupTOPrintDocument1()
        Try
            With PrintDocument1.DefaultPageSettings
                .Color = True
                .Landscape = True
                .Margins.Left = 100
                .Margins.Right = 100
                .Margins.Top = 100
                .Margins.Bottom = 100
                ' 827 by 1169 hundredths is 8.27 by 11.69 inches.
                .PaperSize = New System.Drawing.Printing.PaperSize("A4", 827, 1169)
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Tab 2 holds the MGrid1 print options and tab 3 holds the MGrid2 print options. Each
    ''' checklist is built on first visit, when its grid's columns exist.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            If TabControl1.SelectedIndex = 2 Then
                AddtoAppDebugger("Ince Insaat Maliyeti Yazdır'a geçildi.")
                IncePrintColsCheck_Set()
            ElseIf TabControl1.SelectedIndex = 3 Then
                AddtoAppDebugger("Kaba Insaat Maliyeti Yazdır'a geçildi.")
                KabaPrintColsCheck_Set()
            End If
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Applies the default layout, resets the counters, lets the user adjust page setup, then opens
    ''' a preview. Defaults are applied before PageSetupDialog1 opens, so it shows them and any
    ''' changes the user makes there take effect. The dialog result is ignored.
    ''' </summary>
    Private Sub IncePrintPreview_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncePrintPreview_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Identical to the other preview handler. Both drive the same PrintDocument1, and nothing set
    ''' here records which grid was chosen.
    ''' </summary>
    Private Sub KabaPrintPreview_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaPrintPreview_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same defaults, counter reset, page setup and preview sequence as the other preview buttons.
    ''' </summary>
    Private Sub KapakPrintPreview_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Follows the preview sequence but sends PrintDocument1 straight to the printer after page
    ''' setup.
    ''' </summary>
    Private Sub IncePrint_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncePrint_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            PrintDocument1.Print()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same direct-print sequence as IncePrint_But_Click, on the same PrintDocument1.
    ''' </summary>
    Private Sub KabaPrint_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaPrint_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            PrintDocument1.Print()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same direct-print sequence, using the shared defaults and counters.
    ''' </summary>
    Private Sub KapakPrint_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            PrintDocument1.Print()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs at the start of every print job, including each preview render, so page layout always
    ''' starts from the first row and page 1.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        drIndex = 0
        SayfaNo = 1
        AppWorking(True)
    End Sub

    ''' <summary>
    ''' Resets the counters after the job and turns off the working state set in BeginPrint.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        drIndex = 0
        SayfaNo = 1
        AppWorking(False)
    End Sub
End Class
