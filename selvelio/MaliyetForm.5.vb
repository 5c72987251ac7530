' Handles the add, delete, undo and save buttons and the edit and mouse events of the form's two
' grids, MGrid1 and MGrid2, with each handler for MGrid2 mirroring its MGrid1 counterpart on that
' grid's own fields and routines. Most changes first take an undo snapshot through SetUndo_MGrid1
' or SetUndo_MGrid2, and the undo buttons rebuild the grid from the rows held in allRows or
' allRows2. Typed edits and right-click calculator results both end in the CellEndEdit handler,
' which coerces numeric input to Single and recomputes the row's derived totals. Saving copies
' MGrid1 into MyProje.InceMaliyet and MGrid2 into MyProje.KabaMaliyet. Most handlers write an
' exception's source, stack trace and message to AddtoAppDebugger instead of letting it escape.
Imports selvelio.ProjeFunc
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

#Region "Handles"
    ''' <summary>
    ''' Inserts a new row at the current row's position rather than at the end. AddTOMGrid1 appends
    ''' it, then it is walked upward one swap at a time until it reaches the current row, which
    ''' moves down by one along with every row below it.
    ''' </summary>
    Private Sub Ekle_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ekle_But1.Click
        Try
            ' The snapshot is taken before the row is added, so Undo_But1 can restore the grid
            ' without the new row.
            SetUndo_MGrid1()
            AddTOMGrid1(Nothing)
            ' Edit mode stays on through all the swaps and the recheck, and is switched off only
            ' after every row has been rechecked.
            MGrid1EditMode(True)
            Dim rw As DataGridViewRow

            ' Clearing every selection leaves the appended row as the only selected row, so
            ' SelectedRows(0) in the loop is that row.
            For Each rw In MGrid1.Rows
                rw.Selected = False
            Next
            MGrid1.Rows(MGrid1.Rows.Count - 1).Selected = True                            ' YENİ EKLENEN EN SONUN BAŞINA GİDİYOR

            ' Worked example: with five rows and the cursor on index 2, the new row lands at index
            ' 5; passes swap 4 with 5, 3 with 4 and 2 with 3, and the loop stops once the selected
            ' index equals 2.
            Do Until MGrid1.SelectedRows(0).Index = MGrid1.CurrentRow.Index

                ' Each pass swaps the selected row with the row directly above it, passing the
                ' upper index first.
                For Each rw In MGrid1.SelectedRows
                    MGrid1SwapSatir(rw.Index - 1, rw.Index)
                Next

                ' The selection is moved up by one so it follows the swapped row and the loop
                ' condition sees its new index.
                For Each rw In MGrid1.SelectedRows
                    MGrid1.Rows(rw.Index).Selected = False
                    MGrid1.Rows(rw.Index - 1).Selected = True
                Next

                ' Scrolls only when the current row is off screen, putting it at the top of the
                ' visible rows.
                If Not MGrid1.CurrentRow.Displayed Then
                    MGrid1.FirstDisplayedScrollingRowIndex = MGrid1.CurrentRow.Index
                End If
                MGrid_Enableds()
            Loop

            ' Every row is rechecked, not only the moved one, since each swap shifts the index of
            ' the rows between the old and new positions.
            For Each rw In MGrid1.Rows
                MGrid1_CheckAutoValues(rw.Index)
            Next

            MGrid1EditMode(False)

            MGrid1.Refresh()

            MGrid_Enableds()
        Catch ex As System.Exception
            ' An exception from any step above is written to the debug log as four lines and not
            ' rethrown, so the click simply ends.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Same insert-at-cursor sequence for MGrid2, using its own snapshot, swap, recheck and
    ''' MGrid2_Enableds routines.
    ''' </summary>
    Private Sub Ekle_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ekle_But2.Click
        Try
            SetUndo_MGrid2()
            AddTOMGrid2(Nothing)
            MGrid2EditMode(True)
            Dim rw As DataGridViewRow

            For Each rw In MGrid2.Rows
                rw.Selected = False
            Next
            MGrid2.Rows(MGrid2.Rows.Count - 1).Selected = True                            ' YENİ EKLENEN EN SONUN BAŞINA GİDİYOR

            Do Until MGrid2.SelectedRows(0).Index = MGrid2.CurrentRow.Index

                For Each rw In MGrid2.SelectedRows
                    MGrid2SwapSatir(rw.Index - 1, rw.Index)
                Next

                For Each rw In MGrid2.SelectedRows
                    MGrid2.Rows(rw.Index).Selected = False
                    MGrid2.Rows(rw.Index - 1).Selected = True
                Next

                If Not MGrid2.CurrentRow.Displayed Then
                    MGrid2.FirstDisplayedScrollingRowIndex = MGrid2.CurrentRow.Index
                End If
                MGrid2_Enableds()
            Loop
            For Each rw In MGrid2.Rows
                MGrid2_CheckAutoValues(rw.Index)
            Next

            MGrid2EditMode(False)

            MGrid2.Refresh()

            MGrid2_Enableds()
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Removes the selected rows of MGrid1 after taking an undo snapshot, then rebuilds the items
    ''' of SelectionCombo1 and refreshes enabled states.
    ''' </summary>
    Private Sub Sil_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sil_But1.Click
        Try
            SetUndo_MGrid1()
            ' When only cells are selected, the row of the first selected cell is selected so the
            ' delete still acts on a whole row; with nothing selected at all, no row is removed.
            If MGrid1.SelectedRows.Count = 0 And MGrid1.SelectedCells.Count > 0 Then MGrid1.Rows(MGrid1.SelectedCells(0).RowIndex).Selected = True
            Dim rw As DataGridViewRow
            For Each rw In MGrid1.SelectedRows
                MGrid1.Rows.Remove(rw)
            Next
            SelectionCombo1_SetItems()
            MGrid_Enableds()
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the MGrid1 delete for MGrid2, rebuilding SelectionCombo2 afterwards.
    ''' </summary>
    Private Sub Sil_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sil_But2.Click
        Try
            SetUndo_MGrid2()
            If MGrid2.SelectedRows.Count = 0 And MGrid2.SelectedCells.Count > 0 Then MGrid2.Rows(MGrid2.SelectedCells(0).RowIndex).Selected = True
            Dim rw As DataGridViewRow
            For Each rw In MGrid2.SelectedRows
                MGrid2.Rows.Remove(rw)
            Next
            SelectionCombo2_SetItems()
            MGrid2_Enableds()
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the contents of MGrid1 with the rows kept in allRows.
    ''' </summary>
    Private Sub Undo_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Undo_But1.Click
        Try
            ' With no rows held, the click does nothing.
            If Not IsNothing(allRows) Then
                ClearMGrid1()
                Dim rw As DataGridViewRow
                For Each rw In allRows
                    MGrid1.Rows.Add(rw)
                Next
                ' Clearing the field makes the undo one level deep: a second click does nothing
                ' until allRows is set again.
                allRows = Nothing
                SelectionCombo1_SetItems()
                MGrid_Enableds()
            End If
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Same one-level restore for MGrid2 from allRows2.
    ''' </summary>
    Private Sub Undo_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Undo_But2.Click
        Try
            If Not IsNothing(allRows2) Then
                ClearMGrid2()
                Dim rw As DataGridViewRow
                For Each rw In allRows2
                    MGrid2.Rows.Add(rw)
                Next
                allRows2 = Nothing
                SelectionCombo2_SetItems()
                MGrid2_Enableds()
            End If
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Copies the grid rows into MyInceMaliyet and then assigns that object to the project's
    ''' InceMaliyet.
    ''' </summary>
    Private Sub Save_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_But1.Click
        ' This call is outside the Try, so an exception while copying the grid is not logged here
        ' and MyProje.InceMaliyet is left unchanged.
        MGrid1ToMyInceMaliyet()
        Try
            MyProje.InceMaliyet = MyInceMaliyet
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Same two steps for MGrid2, saved as the project's KabaMaliyet; its copy step is also outside
    ''' the Try.
    ''' </summary>
    Private Sub Save_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_But2.Click
        MGrid2ToMyKabaMaliyet()
        Try
            MyProje.KabaMaliyet = MyKabaMaliyet
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' A snapshot is taken as each cell edit starts, so the grid as it was before that edit is what
    ''' Undo_But1 restores.
    ''' </summary>
    Private Sub MGrid1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles MGrid1.CellBeginEdit
        SetUndo_MGrid1()
    End Sub
    ''' <summary>
    ''' Same snapshot for MGrid2 edits.
    ''' </summary>
    Private Sub MGrid2_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles MGrid2.CellBeginEdit
        SetUndo_MGrid2()
    End Sub
    ''' <summary>
    ''' Every click calls SetToLabelSatir1; a right click while a cell is selected opens the TB_Calc
    ''' dialog at the mouse position, prefilled with the first selected cell's value, and the cell
    ''' then goes through MGrid1_CellEndEdit as a typed edit would.
    ''' </summary>
    Private Sub MGrid1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MGrid1.MouseClick
        Try
            SetToLabelSatir1()
            If e.Button = Windows.Forms.MouseButtons.Right And MGrid1.SelectedCells.Count <> 0 Then
                SetUndo_MGrid1()
                ' The cell value is converted implicitly to Double; a value that cannot convert,
                ' such as non-numeric text, throws here and the Catch only logs it, so no dialog
                ' opens.
                Dim f1 As Double = MGrid1.SelectedCells(0).Value
                Dim p1 As Point = Windows.Forms.Cursor.Position
                Dim TB_Calc1 As New TB_Calc(p1.X, p1.Y, f1.ToString)
                TB_Calc1.ShowDialog()
                ' Cancelling the dialog leaves the cell value as it was.
                If TB_Calc1.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' The result is stored as Single, the same type CellEndEdit converts numeric
                    ' cells to. Mono may have opened the cell's editor: its text is committed first.
                    MGrid1.EndEdit()
                    MGrid1.SelectedCells(0).Value = CSng(TB_Calc1.ReturnValue)
                End If
                TB_Calc1.Dispose()
                ' CellEndEdit is invoked directly whether or not OK was pressed, so the numeric
                ' coercion and total recomputation run for this cell; the cell is passed as
                ' sender, and the handler reads only the event arguments.
                Dim lParam As New System.Windows.Forms.DataGridViewCellEventArgs(MGrid1.SelectedCells(0).ColumnIndex, MGrid1.SelectedCells(0).RowIndex)
                MGrid1_CellEndEdit(MGrid1.SelectedCells(0), lParam)
            End If
            ' Enabled states are refreshed after every click, left or right.
            MGrid_Enableds()
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the MGrid1 right-click calculator for MGrid2, calling SetToLabelSatir2 and passing
    ''' the result through MGrid2_CellEndEdit.
    ''' </summary>
    Private Sub MGrid2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MGrid2.MouseClick
        Try
            SetToLabelSatir2()
            If e.Button = Windows.Forms.MouseButtons.Right And MGrid2.SelectedCells.Count <> 0 Then
                SetUndo_MGrid2()
                Dim f1 As Double = MGrid2.SelectedCells(0).Value
                Dim p1 As Point = Windows.Forms.Cursor.Position
                Dim TB_Calc1 As New TB_Calc(p1.X, p1.Y, f1.ToString)
                TB_Calc1.ShowDialog()
                If TB_Calc1.DialogResult = Windows.Forms.DialogResult.OK Then
                    MGrid2.EndEdit()
                    MGrid2.SelectedCells(0).Value = CSng(TB_Calc1.ReturnValue)
                End If
                TB_Calc1.Dispose()
                Dim lParam As New System.Windows.Forms.DataGridViewCellEventArgs(MGrid2.SelectedCells(0).ColumnIndex, MGrid2.SelectedCells(0).RowIndex)
                MGrid2_CellEndEdit(MGrid2.SelectedCells(0), lParam)
            End If
            MGrid2_Enableds()
        Catch ex As System.Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Normalizes an edited cell and recomputes dependent values in its row. For numeric columns
    ''' the cell is coerced to Single, the row is read into a MaliyetSatiriType with AddFromMGrid1,
    ''' selected fields are reset from the matching Auto_ properties, and SetTOMGrid1 writes the row
    ''' back.
    ''' </summary>
    Private Sub MGrid1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MGrid1.CellEndEdit
        Dim row, col As Integer
        Try
            row = e.RowIndex
            col = e.ColumnIndex
            ' Cases are chosen by column name, not index; a name not listed falls to Case Else,
            ' where only the combo and enabled states are refreshed.
            Dim ColName As String = MGrid1ColNameByIndex(e.ColumnIndex)
            Select Case ColName
                ' These five columns keep whatever was typed, with no conversion or recomputation.
                Case "ID"
                Case "wID"
                Case "IsTanim"
                Case "Comment"
                Case "Birim"
                Case "Miktar"
                    ' Non-numeric input becomes 0 and numeric input is stored as Single: a typed
                    ' "3" becomes 3.0F, while "abc" becomes 0.
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    ' The row is read after the cell is coerced, so the Auto_ values see the
                    ' normalized number; all four totals are replaced, while KDVTutar keeps its
                    ' current value.
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1Top = aMSType.Auto_Kur1Top
                    aMSType.Kur2Top = aMSType.Auto_Kur2Top
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                ' MalzemeBRM, IsciBRM, MalzemeFCT, IsciFCT, Kur1FCT and Kur2FCT follow the same
                ' coerce-then-recompute pattern as Miktar.
                Case "MalzemeBRM"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1Top = aMSType.Auto_Kur1Top
                    aMSType.Kur2Top = aMSType.Auto_Kur2Top
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                Case "IsciBRM"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1Top = aMSType.Auto_Kur1Top
                    aMSType.Kur2Top = aMSType.Auto_Kur2Top
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                Case "MalzemeFCT"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1Top = aMSType.Auto_Kur1Top
                    aMSType.Kur2Top = aMSType.Auto_Kur2Top
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                Case "IsciFCT"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1Top = aMSType.Auto_Kur1Top
                    aMSType.Kur2Top = aMSType.Auto_Kur2Top
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                Case "KDV"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    ' KDVTutar is assigned before the totals, so the row object already holds its
                    ' new value when the Auto_ totals are read.
                    aMSType.KDVTutar = aMSType.Auto_KDVTutar
                    aMSType.Kur1Top = aMSType.Auto_Kur1Top
                    aMSType.Kur2Top = aMSType.Auto_Kur2Top
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                ' A typed KDVTutar is kept: only Kur1TopKDV and Kur2TopKDV are recomputed, and
                ' Kur1Top and Kur2Top are left alone.
                Case "KDVTutar"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                Case "Kur1FCT"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1Top = aMSType.Auto_Kur1Top
                    aMSType.Kur2Top = aMSType.Auto_Kur2Top
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                Case "Kur2FCT"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1Top = aMSType.Auto_Kur1Top
                    aMSType.Kur2Top = aMSType.Auto_Kur2Top
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                ' Editing Kur1Top or Kur2Top keeps the typed figure and recomputes only the two
                ' TopKDV totals, so a total entered by hand is not overwritten by Auto_Kur1Top or
                ' Auto_Kur2Top.
                Case "Kur1Top"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                Case "Kur2Top"
                    If Not IsNumeric(MGrid1(col, row).Value) Then
                        MGrid1(col, row).Value = 0
                    Else
                        MGrid1(col, row).Value = CSng(MGrid1(col, row).Value)
                    End If
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    aMSType.Kur1TopKDV = aMSType.Auto_Kur1TopKDV
                    aMSType.Kur2TopKDV = aMSType.Auto_Kur2TopKDV
                    SetTOMGrid1(row, aMSType)
                ' The TopKDV columns are neither checked for a number nor recomputed; the row is
                ' only read and written back through the same pair of routines.
                Case "Kur1TopKDV"
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    SetTOMGrid1(row, aMSType)
                Case "Kur2TopKDV"
                    Dim aMSType As New MaliyetSatiriType
                    AddFromMGrid1(row, aMSType)
                    SetTOMGrid1(row, aMSType)
                Case Else
            End Select
            ' These refreshes run after every column, including the five text columns and unlisted
            ' names.
            SelectionCombo1_SetItems()
            MGrid_Enableds()
        Catch ex As System.Exception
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
