' Edits six parallel Single arrays in a dialog, showing one grid row per array element from index
' 1 upward. Load resizes the arrays to SelectedKatAdet when needed and fills the grid. OK copies
' every grid row back into the arrays before closing, while Cancel leaves them untouched. Callers
' read the public fields after the dialog closes. Cell edits are forced to numbers, and a right
' click opens a TB_Calc calculator whose result replaces the selected cell.
Option Explicit On

Public Class DCCard

    ''' <summary>
    ''' The six arrays are parallel: element idx of each belongs to grid row idx-1, and element 0 is
    ''' never shown or written by this form.
    ''' </summary>
    Public SelectedAlan() As Single
    Public SelectedAlanMinha() As Single
    Public SelectedCevre() As Single
    Public SelectedCevreMinha() As Single
    Public SelectedYukseklik() As Single
    ''' <summary>
    ''' Target upper bound of every array, so each array should hold SelectedKatAdet+1 elements.
    ''' </summary>
    Public SelectedKatAdet As Long
    Public SelectedCikmaTavanAlan() As Single

    ''' <summary>
    ''' Only references to the caller's arrays are stored, so OK writes reach the caller's arrays
    ''' unless Load or Reset had to ReDim them, which makes new arrays visible only through these
    ''' fields.
    ''' </summary>
    Sub New(ByVal sAlan() As Single, ByVal sAlanMinha() As Single, ByVal sCevre() As Single, ByVal sCevreMinha() As Single, ByVal sYukseklik() As Single, ByVal sCikTavAlan() As Single, ByVal sKatAdet As Long)
        InitializeComponent()
        SelectedAlan = sAlan
        SelectedAlanMinha = sAlanMinha
        SelectedCevre = sCevre
        SelectedCevreMinha = sCevreMinha
        SelectedYukseklik = sYukseklik
        SelectedKatAdet = sKatAdet
        SelectedCikmaTavanAlan = sCikTavAlan
    End Sub

    ''' <summary>
    ''' ReDim x(n) gives indices 0..n; for example n=3 yields length 4 and grid rows for indices
    ''' 1..3. Preserving keeps the overlapping values, otherwise every element becomes zero.
    ''' </summary>
    Private Sub RedimProperties(ByVal nKatAdet As Long, ByVal Preserving As Boolean)
        If Preserving Then
            ReDim Preserve SelectedAlan(nKatAdet)
            ReDim Preserve SelectedAlanMinha(nKatAdet)
            ReDim Preserve SelectedCevre(nKatAdet)
            ReDim Preserve SelectedCevreMinha(nKatAdet)
            ReDim Preserve SelectedYukseklik(nKatAdet)
            ReDim Preserve SelectedCikmaTavanAlan(nKatAdet)
        Else
            ReDim SelectedAlan(nKatAdet)
            ReDim SelectedAlanMinha(nKatAdet)
            ReDim SelectedCevre(nKatAdet)
            ReDim SelectedCevreMinha(nKatAdet)
            ReDim SelectedYukseklik(nKatAdet)
            ReDim SelectedCikmaTavanAlan(nKatAdet)
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim idx As Integer
        Try
            ' The loop bound comes from SelectedAlan alone, so the other arrays must be at least
            ' as long. A failed conversion stops the copy partway, leaving earlier rows already
            ' written.
            For idx = 1 To SelectedAlan.Length - 1
                SelectedAlan(idx) = CSng(Grid1.Item(1, idx - 1).Value)
                SelectedCevre(idx) = CSng(Grid1.Item(2, idx - 1).Value)
                SelectedYukseklik(idx) = CSng(Grid1.Item(3, idx - 1).Value)
                SelectedAlanMinha(idx) = CSng(Grid1.Item(4, idx - 1).Value)
                SelectedCevreMinha(idx) = CSng(Grid1.Item(5, idx - 1).Value)
                SelectedCikmaTavanAlan(idx) = CSng(Grid1.Item(6, idx - 1).Value)
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
        ' OK is returned even when the copy above threw.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub BlokCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Opacity = MyOpacity
            ' Only SelectedAlan is checked. Nothing gives fresh zeroed arrays, while a length
            ' mismatch resizes and keeps the values; for example length 6 with SelectedKatAdet 3
            ' trims to indices 0..3.
            If IsNothing(SelectedAlan) Then
                RedimProperties(SelectedKatAdet, False)
            ElseIf SelectedAlan.Length - 1 <> SelectedKatAdet Then
                RedimProperties(SelectedKatAdet, True)
            End If
            RefreshGrid1()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub Reset_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_Button.Click
        ' Zeroes every value by resizing without preserving, then redraws the grid.
        RedimProperties(SelectedKatAdet, False)
        RefreshGrid1()
    End Sub

    Private Sub RefreshGrid1()
        Dim idx As Integer
        Try
            'Önceki satır sayısı kayıtlı ise bir satır ekleyip aynı anda 1 eksiltirsek eskileri temizlemiş oluruz.
            Grid1.RowCount = 1
            ' One row per element after index 0; for example 4 elements give 3 rows.
            Grid1.RowCount = SelectedAlan.Length - 1
            For idx = 1 To SelectedAlan.Length - 1
                With Grid1
                    ' Column 0 shows the 1-based index. Columns 1 to 6 follow this order, not the
                    ' field order, and OK_Button_Click reads them back in the same order.
                    .Item(0, idx - 1).ValueType = GetType(Int32) : .Item(0, idx - 1).Value = idx
                    .Item(1, idx - 1).ValueType = GetType(Single) : .Item(1, idx - 1).Value = SelectedAlan(idx)
                    .Item(2, idx - 1).ValueType = GetType(Single) : .Item(2, idx - 1).Value = SelectedCevre(idx)
                    .Item(3, idx - 1).ValueType = GetType(Single) : .Item(3, idx - 1).Value = SelectedYukseklik(idx)
                    .Item(4, idx - 1).ValueType = GetType(Single) : .Item(4, idx - 1).Value = SelectedAlanMinha(idx)
                    .Item(5, idx - 1).ValueType = GetType(Single) : .Item(5, idx - 1).Value = SelectedCevreMinha(idx)
                    .Item(6, idx - 1).ValueType = GetType(Single) : .Item(6, idx - 1).Value = SelectedCikmaTavanAlan(idx)
                End With
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub Grid1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        Try
            ' Non-numeric text becomes 0, so the CSng calls in OK_Button_Click see only numbers.
            If IsNumeric(Grid1.Item(e.ColumnIndex, e.RowIndex).Value) Then
                Grid1.Item(e.ColumnIndex, e.RowIndex).Value = CSng(Grid1.Item(e.ColumnIndex, e.RowIndex).Value)
            Else
                Grid1.Item(e.ColumnIndex, e.RowIndex).Value = 0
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

    Private Sub Grid1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid1.MouseClick
        Dim Location As Point
        Dim lItem() As CalcItemType
        Dim nTC As TB_Calc
        Dim nText As Single
        Try
            ' Only right clicks with at least one selected cell open the calculator, seeded with
            ' the first selected cell's value at the cursor position.
            If e.Button = Windows.Forms.MouseButtons.Right And Grid1.SelectedCells.Count <> 0 Then
                nText = CSng(Grid1.SelectedCells(0).Value)
                ' lItem is passed to SagTusItemleri and is handed to the calculator only if it is
                ' no longer Nothing afterwards.
                SagTusItemleri(lItem)
                Location = Cursor.Position
                nTC = New TB_Calc(Location.X, Location.Y, nText.ToString)
                If Not IsNothing(lItem) Then nTC.GetItem = lItem
                nTC.ShowDialog()
                If nTC.DialogResult = DialogResult.OK Then
                    ' Only an accepted calculator result overwrites the cell.
                    Grid1.SelectedCells(0).Value = CSng(nTC.ReturnValue)
                End If
                ' ShowDialog does not dispose the form, so it is released here.
                nTC.Dispose()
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

End Class
