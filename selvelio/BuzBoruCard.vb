''' <summary>
''' Dialog that edits an array of DefMod.BuzBoru records as rows of Grid1, with one Thickness value
''' for all of them held in the frmThickness text box. On load, SelBuzBoruToForm copies the array
''' into the grid. Grid1_CellEndEdit then tidies each edited cell and fills the derived columns from
''' the record's Auto_ members. On OK, FormToSelBuzBoru rebuilds SelBuzBoru from the grid, so the
''' caller reads the result from SelBuzBoru once the dialog returns DialogResult.OK. The load,
''' conversion and calculator routines catch exceptions and log the source, stack trace and message
''' through AddtoAppDebugger instead of rethrowing.
''' </summary>
Public Class BuzBoruCard
    ''' <summary>
    ''' Input and output of the dialog: it is read on load and replaced by a new array on OK. On
    ''' Cancel it keeps whatever the caller passed in.
    ''' </summary>
    Public SelBuzBoru() As DefMod.BuzBoru

    Dim IntBuzBoru As DefMod.BuzBoru

    ''' <summary>
    ''' Holds only the last deleted row, so a second deletion overwrites the first and only one step
    ''' can be undone.
    ''' </summary>
    Dim UndoRow As DataGridViewRow

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' The passed array is only referenced here. FormToSelBuzBoru later ReDims without Preserve,
    ''' which makes a new array, so the caller's own array is left unchanged.
    ''' </summary>
    Public Sub New(ByVal pBuzBoru() As DefMod.BuzBoru)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        SelBuzBoru = pBuzBoru
    End Sub

    ''' <summary>
    ''' Delete needs at least one row, and Undo needs a stored row. This is called after every
    ''' change to the rows.
    ''' </summary>
    Private Sub Enableds()
        If Grid1.RowCount = 0 Then
            SatirSil.Enabled = False
        Else
            SatirSil.Enabled = True
        End If
        If IsNothing(UndoRow) Then
            UndoButton.Enabled = False
        Else
            UndoButton.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Clearing first means that calling this again never duplicates rows. A Nothing array leaves
    ''' the grid empty.
    ''' </summary>
    Private Sub SelBuzBoruToForm()
        Try
            Grid1.Rows.Clear()
            If IsNothing(SelBuzBoru) Then Exit Sub
            Dim i As Long
            For i = 0 To SelBuzBoru.Length - 1
                AddTOGrid1(SelBuzBoru(i))
                ' The text box holds one value, so after the loop it shows the Thickness of the
                ' last record. For example, records with 0.2 and 0.3 leave it at 0.3.
                frmThickness.Text = SelBuzBoru(i).Thickness
            Next i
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
    ''' Rebuilds the whole array from the grid rather than patching it, so deleted and added rows
    ''' are reflected. With zero rows, lastRow is -1 and ReDim(-1) yields an empty array.
    ''' </summary>
    Private Sub FormToSelBuzBoru()
        Try
            Dim i As Integer
            Dim lastRow As Integer = Grid1.RowCount - 1
            ReDim SelBuzBoru(lastRow)
            For i = 0 To lastRow
                ' Any non-numeric cell, including an empty one, is stored as 0 instead of failing
                ' the conversion.
                SelBuzBoru(i).AkarKotu = IIf(IsNumeric(Grid1.Item(1, i).Value), Grid1.Item(1, i).Value, 0)
                SelBuzBoru(i).TemelKotu = IIf(IsNumeric(Grid1.Item(2, i).Value), Grid1.Item(2, i).Value, 0)
                SelBuzBoru(i).Adet = IIf(IsNumeric(Grid1.Item(3, i).Value), Grid1.Item(3, i).Value, 0)
                SelBuzBoru(i).AraMesafe = IIf(IsNumeric(Grid1.Item(4, i).Value), Grid1.Item(4, i).Value, 0)
                ' Unlike the other columns, this one is copied without a numeric check, because
                ' CellEndEdit leaves column 5 as typed.
                SelBuzBoru(i).Capi = Grid1.Item(5, i).Value
                SelBuzBoru(i).Manson = IIf(IsNumeric(Grid1.Item(6, i).Value), Grid1.Item(6, i).Value, 0)
                SelBuzBoru(i).Conta = IIf(IsNumeric(Grid1.Item(7, i).Value), Grid1.Item(7, i).Value, 0)
                ' Every record gets the same Thickness, taken from the single text box. A
                ' non-numeric box gives 0.
                SelBuzBoru(i).Thickness = IIf(IsNumeric(frmThickness.Text), CSng(frmThickness.Text), 0)
            Next i
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    Private Sub ClearGrid1()
        Grid1.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Column 0 gets the 1-based position at the moment of adding. With 3 rows, the new row shows
    ''' 4. Rows are not renumbered after a delete.
    ''' </summary>
    Private Sub AddTOGrid1(ByVal pBuz As DefMod.BuzBoru)
        Try
            Grid1.Rows.Add()
            Dim LastRow As Integer = Grid1.RowCount - 1
            Grid1.Item(0, LastRow).Value = LastRow + 1
            Grid1.Item(1, LastRow).Value = pBuz.AkarKotu
            Grid1.Item(2, LastRow).Value = pBuz.TemelKotu
            Grid1.Item(3, LastRow).Value = pBuz.Adet
            Grid1.Item(4, LastRow).Value = pBuz.AraMesafe
            Grid1.Item(5, LastRow).Value = pBuz.Capi
            Grid1.Item(6, LastRow).Value = pBuz.Manson
            Grid1.Item(7, LastRow).Value = pBuz.Conta
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    Private Sub BuzBoruCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = DefMod.MyOpacity
            Me.Text = "Büz-Boru Metraj Kartı"
            ' The rows must exist before Enableds runs, so that Delete is enabled only when there
            ' is something to delete.
            SelBuzBoruToForm()
            Enableds()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The result is set before the grid is copied back. The array is rebuilt before Close, so
        ' it is ready when ShowDialog returns to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        FormToSelBuzBoru()
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SatirEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatirEkle.Click
        ' Passing Nothing adds a row of default field values for the user to fill in.
        AddTOGrid1(Nothing)
        Enableds()
    End Sub
    Private Sub SatirSil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatirSil.Click
        ' If the user selected only cells, the row of the first selected cell is selected, so that
        ' SelectedRows(0) below has a row to take.
        If Grid1.SelectedRows.Count() = 0 And Grid1.SelectedCells.Count > 0 Then
            Grid1.Rows(Grid1.SelectedCells.Item(0).RowIndex).Selected = True
        End If
        UndoRow = Grid1.SelectedRows(0)
        Grid1.Rows.Remove(Grid1.SelectedRows(0))
        Enableds()
    End Sub

    Private Sub Grid1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        Try
            ' Column 0 is the row number and column 5 is free text, so neither is converted.
            Select Case e.ColumnIndex
                Case 1, 2
                    If IsNumeric(Grid1.Item(e.ColumnIndex, e.RowIndex).Value) Then
                        ' Editing either column 1 or column 2 recomputes column 3 from the values
                        ' in both, plus the current thickness, using a temporary record's
                        ' Auto_Adet.
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = CSng(Grid1.Item(e.ColumnIndex, e.RowIndex).Value)
                        Dim cBuz As New DefMod.BuzBoru
                        cBuz.AkarKotu = Grid1.Item(1, e.RowIndex).Value
                        cBuz.TemelKotu = Grid1.Item(2, e.RowIndex).Value
                        cBuz.Thickness = frmThickness.Text
                        Grid1.Item(3, e.RowIndex).Value = cBuz.Auto_Adet
                    Else
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = 0
                    End If
                Case 3, 6, 7
                    If IsNumeric(Grid1.Item(e.ColumnIndex, e.RowIndex).Value) Then
                        ' A fraction is rounded up, so 4.3 becomes 5.
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = Math.Ceiling(CDbl(Grid1.Item(e.ColumnIndex, e.RowIndex).Value))
                    Else
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = 0
                    End If
                Case 4
                    ' A new value in column 4 overwrites columns 6 and 7 with the Auto_Manson and
                    ' Auto_Conta results. Any manual entries in those columns are lost.
                    If IsNumeric(Grid1.Item(e.ColumnIndex, e.RowIndex).Value) Then
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = CSng(Grid1.Item(e.ColumnIndex, e.RowIndex).Value)
                        Dim cBuz As New DefMod.BuzBoru
                        cBuz.AraMesafe = Grid1.Item(4, e.RowIndex).Value
                        Grid1.Item(6, e.RowIndex).Value = cBuz.Auto_Manson
                        Grid1.Item(7, e.RowIndex).Value = cBuz.Auto_Conta
                    Else
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = 0
                    End If
                Case 5
            End Select
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub frmThickness_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmThickness.KeyPress
        'decimal and number only
        Dim val As Short = Asc(e.KeyChar)
        ' TextLockSingle decides which key codes are allowed. Any other key is replaced by Chr(0),
        ' which drops it.
        If Not STRFunc.TextLockSingle(val) Then e.KeyChar = Chr(0)
        ' An emptied box is refilled with 0 and the caret is moved to the end, so the key being
        ' typed lands after that 0.
        If frmThickness.Text = "" Then frmThickness.Text = 0 : frmThickness.SelectionStart = frmThickness.Text.Length
    End Sub

    Private Sub Grid1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid1.MouseClick
        Try
            ' Only the first selected cell is passed to the calculator. If its value cannot
            ' convert to Single, the exception is logged and no calculator opens.
            If e.Button = MouseButtons.Right And Grid1.SelectedCells.Count <> 0 Then
                Dim cData As Single = Grid1.SelectedCells.Item(0).Value
                Dim cItem() As CalcItemType
                ' SagTusItemleri fills cItem by reference. The calculator gets the items only when
                ' the array comes back non-Nothing.
                ProjeFunc.SagTusItemleri(cItem)
                Dim pos As Point
                pos = Cursor.Position
                Dim cForm As New TB_Calc(pos.X, pos.Y, cData.ToString())
                If Not IsNothing(cItem) Then cForm.GetItem = cItem
                cForm.ShowDialog()
                If cForm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    Grid1.SelectedCells.Item(0).Value = CSng(cForm.ReturnValue)
                End If
                cForm.Dispose()
                ' Runs the edit handler by hand for the changed cell, so a calculator result is
                ' rounded and drives the derived columns just as a typed value would.
                Dim b As New DataGridViewCellEventArgs(Grid1.SelectedCells.Item(0).ColumnIndex, Grid1.SelectedCells.Item(0).RowIndex)
                Grid1_CellEndEdit(Grid1.SelectedCells.Item(0), b)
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
    ''' Same calculator flow as the grid, but a non-numeric box starts from 0. No derived grid
    ''' columns are recomputed when the thickness changes.
    ''' </summary>
    Private Sub frmThickness_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles frmThickness.MouseDown
        Try
            If e.Button = MouseButtons.Right Then
                Dim cData As Single = 0
                If IsNumeric(frmThickness.Text) Then cData = CSng(frmThickness.Text)
                Dim cItem() As CalcItemType
                ProjeFunc.SagTusItemleri(cItem)
                Dim pos As Point
                pos = Cursor.Position
                Dim cForm As New TB_Calc(pos.X, pos.Y, cData.ToString())
                If Not IsNothing(cItem) Then cForm.GetItem = cItem
                cForm.ShowDialog()
                If cForm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    frmThickness.Text = CSng(cForm.ReturnValue)
                End If
                cForm.Dispose()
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

    Private Sub UndoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoButton.Click
        ' The stored row is appended at the end of the grid, not put back where it was, and it
        ' keeps its old number in column 0.
        Grid1.Rows.Add(UndoRow)
        UndoRow = Nothing
        Enableds()
    End Sub

End Class
