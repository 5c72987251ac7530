' Edits two tables of DefMod.MaliyetSatiriType rows: MyInceMaliyet is shown in MGrid1 and
' MyKabaMaliyet in MGrid2, and most helpers come in pairs, one per grid. On load, both arrays are
' taken from MyProje and filled into the grids. Rows with negative IDs are then gathered into the
' selection combos, after repeated names among the -1 to -5 rows are made unique.
' GetValueFromGenel reads unit and factor values from the block of rows between a named
' negative-ID row and the next row with ID -66. On closing, the grids are turned back into arrays;
' if either differs from the project's, the user chooses to save, discard or keep the form open,
' and MaliyetFormClosed records the result.
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Points at the project's own InceMaliyet array after load, until closing rebuilds it from
    ''' MGrid1 for the comparison.
    ''' </summary>
    Public MyInceMaliyet() As DefMod.MaliyetSatiriType
    ''' <summary>
    ''' Same role as MyInceMaliyet, for MGrid2 and MyProje.KabaMaliyet.
    ''' </summary>
    Public MyKabaMaliyet() As DefMod.MaliyetSatiriType

    ''' <summary>
    ''' The columns with a trailing 1 belong to MGrid2, and MGrid2's helpers look up its cells by
    ''' these names.
    ''' </summary>
    Friend WithEvents IsTanim1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Birim1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MalzemeBRM1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsciBRM1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MalzemeFCT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsciFCT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KDV1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur1FCT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur2FCT1 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Private Subs/Functions"
    ''' <summary>
    ''' Both rows are read into records before either is written, so the second write does not take
    ''' data from a row already overwritten.
    ''' </summary>
    Private Sub MGrid1SwapSatir(ByVal pRow1 As Long, ByVal pRow2 As Long)
        Try
            Dim vRec1 As DefMod.MaliyetSatiriType = Nothing
            Dim vRec2 As DefMod.MaliyetSatiriType = Nothing
            Call AddFromMGrid1(pRow1, vRec1)
            Call AddFromMGrid1(pRow2, vRec2)
            Call SetTOMGrid1(pRow1, vRec2)
            Call SetTOMGrid1(pRow2, vRec1)
        Catch ex As Exception
            ' Each private helper logs exceptions through AddtoAppDebugger and swallows them, so a
            ' caller cannot tell whether the work finished.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    Private Sub MGrid2SwapSatir(ByVal pRow1 As Long, ByVal pRow2 As Long)
        Try
            Dim vRec1 As DefMod.MaliyetSatiriType = Nothing
            Dim vRec2 As DefMod.MaliyetSatiriType = Nothing
            Call AddFromMGrid2(pRow1, vRec1)
            Call AddFromMGrid2(pRow2, vRec2)
            Call SetTOMGrid2(pRow1, vRec2)
            Call SetTOMGrid2(pRow2, vRec1)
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
    ''' Renames later rows with IDs from -1 to -5 whose IsTanim repeats an earlier one. For example,
    ''' three such rows named "A" at rows 0, 2 and 4 become "A", "A(1)" and "A(2)". When row 2 is
    ''' the outer row, its new text no longer matches row 4, so no further suffixes are added.
    ''' </summary>
    Private Sub MGrid1_CheckForSameHeaders()
        Dim i, AA, BB As Integer
        Try
            AA = 1
            For i = 0 To MGrid1.Rows.Count - 1
                If MGrid1.Rows(i).Cells("ID").Value <= -1 And MGrid1.Rows(i).Cells("ID").Value >= -5 Then
                    ' The counter restarts for each outer row, so suffixes count from 1 per
                    ' original name.
                    AA = 1
                    ' Only rows below the current one are scanned, so the first occurrence keeps
                    ' its name unchanged.
                    For BB = i + 1 To MGrid1.Rows.Count - 1
                        If MGrid1.Rows(BB).Cells("ID").Value <= -1 And MGrid1.Rows(BB).Cells("ID").Value >= -5 Then
                            If MGrid1.Rows(BB).Cells("IsTanim").Value = MGrid1.Rows(i).Cells("IsTanim").Value Then
                                MGrid1.Rows(BB).Cells("IsTanim").Value &= "(" & AA & ")"
                                AA += 1
                            End If
                        End If
                    Next BB
                End If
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
    Private Sub MGrid2_CheckForSameHeaders()
        Dim i, AA, BB As Integer
        Try
            AA = 1
            For i = 0 To MGrid2.Rows.Count - 1
                If MGrid2.Rows(i).Cells("ID1").Value <= -1 And MGrid2.Rows(i).Cells("ID1").Value >= -5 Then
                    AA = 1
                    For BB = i + 1 To MGrid2.Rows.Count - 1
                        If MGrid2.Rows(BB).Cells("ID1").Value <= -1 And MGrid2.Rows(BB).Cells("ID1").Value >= -5 Then
                            If MGrid2.Rows(BB).Cells("IsTanim1").Value = MGrid2.Rows(i).Cells("IsTanim1").Value Then
                                MGrid2.Rows(BB).Cells("IsTanim1").Value &= "(" & AA & ")"
                                AA += 1
                            End If
                        End If
                    Next BB
                End If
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
    ''' Fills Selection_Combo1 with the IsTanim text of each MGrid1 row whose ID lies from -5 to -1,
    ''' in grid order.
    ''' </summary>
    Private Sub SelectionCombo1_SetItems()
        Dim MyRow As DataGridViewRow
        Dim TmpS As Object
        Dim NotC As Boolean
        Try
            Selection_Combo1.Items.Clear()
            ' Duplicates are renamed first, so each combo entry names one row.
            Call MGrid1_CheckForSameHeaders()
            For Each MyRow In MGrid1.Rows
                TmpS = MyRow.Cells("ID").Value
                NotC = Not (TmpS >= -5 AndAlso TmpS <= -1)
                If NotC Then Continue For
                Selection_Combo1.Items.Add(MyRow.Cells("IsTanim").Value)
            Next MyRow
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    Private Sub SelectionCombo2_SetItems()
        Dim MyRow As DataGridViewRow
        Dim TmpS As Object
        Dim NotC As Boolean
        Try
            Selection_Combo2.Items.Clear()
            Call MGrid2_CheckForSameHeaders()
            For Each MyRow In MGrid2.Rows
                TmpS = MyRow.Cells("ID1").Value
                ' MGrid2's combo takes rows with IDs from -20 to -10, a different range from the
                ' one its duplicate check renames.
                NotC = Not (TmpS >= -20 AndAlso TmpS <= -10)
                If NotC Then Continue For
                Selection_Combo2.Items.Add(MyRow.Cells("IsTanim1").Value)
            Next MyRow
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
    ''' Copies seven values from the first MGrid1 row that matches pIsTanim and pBirim, searching
    ''' only the block that starts after the row named by the combo's first item and ends before the
    ''' next row with ID -66. If nothing matches, the ByRef arguments keep the values the caller
    ''' passed in.
    ''' </summary>
    Private Sub GetValueFromGenel(ByVal pIsTanim As String, ByVal pBirim As String, ByRef pMalzemeBRM As Single, ByRef pIsciBRM As Single, ByRef pMalzemeFCT As Single, ByRef pIsciFCT As Single, ByRef pKDV As Single, ByRef pKur1FCT As Single, ByRef pKur2FCT As Single)

        Dim MalzemeSatir As New DefMod.MaliyetSatiriType
        Dim GenelSatir As New DefMod.MaliyetSatiriType
        Dim StartIndex As Long = -100
        Dim EndIndex As Long = -100
        Dim IsTanim As Object
        Dim MyRow As DataGridViewRow
        Dim I As Integer

        Try
            ' The section name is always the combo's first item, not its selected one. An empty
            ' combo throws here; the exception is caught and the outputs stay unchanged.
            IsTanim = Selection_Combo1.Items(0).ToString
            For Each MyRow In MGrid1.Rows
                ' A later negative-ID row with the same name moves the start again, as long as no
                ' -66 row has yet ended the block.
                If (MyRow.Cells("ID").Value < 0) And (MyRow.Cells("IsTanim").Value = IsTanim) Then
                    StartIndex = MyRow.Index + 1
                End If
                ' A -66 row seen before the start row is ignored, because EndIndex is set only
                ' once StartIndex has left -100.
                If MyRow.Cells("ID").Value = -66 Then
                    If StartIndex <> -100 Then
                        EndIndex = MyRow.Index - 1
                    End If
                End If
                If StartIndex <> -100 And EndIndex <> -100 Then Exit For
            Next MyRow
            ' For example, with the named row at 3 and the next -66 at 9, rows 4 through 8 are
            ' searched. If no -66 follows the start, EndIndex stays -100 and the loop does not
            ' run. If the name is never found, the loop runs once with I = -100, and the row
            ' access throws into the Catch.
            For I = CInt(StartIndex) To CInt(EndIndex)
                If MGrid1.Rows(I).Cells("IsTanim").Value = pIsTanim And MGrid1.Rows(I).Cells("Birim").Value = pBirim Then
                    pMalzemeBRM = Me.MGrid1.Rows(I).Cells("MalzemeBRM").Value
                    pIsciBRM = Me.MGrid1.Rows(I).Cells("IsciBRM").Value
                    pMalzemeFCT = Me.MGrid1.Rows(I).Cells("MalzemeFCT").Value
                    pIsciFCT = Me.MGrid1.Rows(I).Cells("IsciFCT").Value
                    pKDV = Me.MGrid1.Rows(I).Cells("KDV").Value
                    pKur1FCT = Me.MGrid1.Rows(I).Cells("Kur1FCT").Value
                    pKur2FCT = Me.MGrid1.Rows(I).Cells("Kur2FCT").Value
                    ' The first matching row wins; later rows with the same name and unit are not
                    ' read.
                    Exit For
                End If
            Next I
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    Private Sub GetValueFromGenel2(ByVal pIsTanim As String, ByVal pBirim As String, ByRef pMalzemeBRM As Single, ByRef pIsciBRM As Single, ByRef pMalzemeFCT As Single, ByRef pIsciFCT As Single, ByRef pKDV As Single, ByRef pKur1FCT As Single, ByRef pKur2FCT As Single)

        Dim MalzemeSatir As New DefMod.MaliyetSatiriType
        Dim GenelSatir As New DefMod.MaliyetSatiriType
        Dim StartIndex As Long = -100
        Dim EndIndex As Long = -100
        Dim IsTanim As Object
        Dim MyRow As DataGridViewRow
        Dim I As Integer

        Try
            ' This mirrors GetValueFromGenel on MGrid2 and its suffixed columns. The section name
            ' comes from the first item of Selection_Combo2.
            IsTanim = Selection_Combo2.Items(0).ToString
            For Each MyRow In MGrid2.Rows
                If (MyRow.Cells("ID1").Value < 0) And (MyRow.Cells("IsTanim1").Value = IsTanim) Then
                    StartIndex = MyRow.Index + 1
                End If
                If MyRow.Cells("ID1").Value = -66 Then
                    If StartIndex <> -100 Then
                        EndIndex = MyRow.Index - 1
                    End If
                End If
                If StartIndex <> -100 And EndIndex <> -100 Then Exit For
            Next MyRow
            For I = CInt(StartIndex) To CInt(EndIndex)
                If MGrid2.Rows(I).Cells("IsTanim1").Value = pIsTanim And MGrid2.Rows(I).Cells("Birim1").Value = pBirim Then
                    pMalzemeBRM = Me.MGrid2.Rows(I).Cells("MalzemeBRM1").Value
                    pIsciBRM = Me.MGrid2.Rows(I).Cells("IsciBRM1").Value
                    pMalzemeFCT = Me.MGrid2.Rows(I).Cells("MalzemeFCT1").Value
                    pIsciFCT = Me.MGrid2.Rows(I).Cells("IsciFCT1").Value
                    pKDV = Me.MGrid2.Rows(I).Cells("KDV1").Value
                    pKur1FCT = Me.MGrid2.Rows(I).Cells("Kur1FCT1").Value
                    pKur2FCT = Me.MGrid2.Rows(I).Cells("Kur2FCT1").Value
                    Exit For
                End If
            Next I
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
    ''' Shows the current row as a one-based position over the total, for example index 4 of 10 rows
    ''' gives "Satır:5/10".
    ''' </summary>
    Private Sub SetToLabelSatir1()
        Try
            ' The label is cleared first so that, when there is no current row and the next line
            ' throws, it is left empty rather than showing an old position.
            LabelSatir1.Text = ""
            LabelSatir1.Text = "Satır:" & MGrid1.CurrentRow.Index + 1 & "/" & MGrid1.Rows.Count
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    Private Sub SetToLabelSatir2()
        Try
            LabelSatir2.Text = ""
            LabelSatir2.Text = "Satır:" & MGrid2.CurrentRow.Index + 1 & "/" & MGrid2.Rows.Count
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

#Region "FORM Events"
    ''' <summary>
    ''' Rebuilds both arrays from the grids, then asks about saving only when a table differs from
    ''' the project's. Yes stores them, No discards them, and Cancel keeps the form open.
    ''' </summary>
    Private Sub MaliyetForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Dim Chc As System.Windows.Forms.DialogResult
        Call MGrid1ToMyInceMaliyet()
        Call MGrid2ToMyKabaMaliyet()
        ' The converters above always make new arrays, so the rows are compared field by field.
        ' The prompt appears only when a table differs from the one the project holds. If both
        ' match, the form closes with no prompt.
        MaliyetFormClosed = True
        If Not StructuralComparisons.StructuralEqualityComparer.Equals(MyInceMaliyet, MyProje.InceMaliyet) Or Not StructuralComparisons.StructuralEqualityComparer.Equals(MyKabaMaliyet, MyProje.KabaMaliyet) Then
            Chc = MessageBox.Show("Maliyet tablolarını kapatmadan önce kaydetmek istiyormusunuz?", "Maliyet Tablosu Kapat", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If Chc = Windows.Forms.DialogResult.Yes Then
                ' The project receives these array objects themselves, so it holds the form's
                ' rebuilt tables from now on.
                MyProje.InceMaliyet = MyInceMaliyet
                MyProje.KabaMaliyet = MyKabaMaliyet
                MaliyetFormClosed = True
            ElseIf Chc = Windows.Forms.DialogResult.Cancel Then
                ' Cancelling stops the close, and the flag goes back to False because the form
                ' stays open.
                e.Cancel = True
                MaliyetFormClosed = False
            Else
                MaliyetFormClosed = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The order matters: the arrays must be set before the grids are filled, and the grids must be
    ''' filled before the selection combos are built from their rows. This handler has no Try, so
    ''' any exception leaves the load part-way done.
    ''' </summary>
    Private Sub MaliyetForm_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        MaliyetFormClosed = False
        Text = "Maliyet : " & MyProje.Name
        Call SetKurHeaders()
        Call SetKurHeaders2()
        ' The form starts with the project's arrays themselves, and the closing comparison works
        ' only because closing replaces them with arrays rebuilt from the grids.
        MyInceMaliyet = MyProje.InceMaliyet
        MyKabaMaliyet = MyProje.KabaMaliyet : Call MyInceMaliyetToMGrid1()
        Call MyKabaMaliyetToMGrid2()
        ' The sort list takes every column header except "ID" and "wID". The default text is set
        ' on each pass but always to the IsTanim header.
        For Each oObj As Object In MGrid1.Columns
            If oObj.HeaderText <> "ID" And oObj.HeaderText <> "wID" Then
                SelSorter.Items.Add(oObj.HeaderText)
            End If
            SelSorter.Text = MGrid1.Columns("IsTanim").HeaderText
        Next oObj
        For Each oObj As Object In MGrid2.Columns
            If oObj.HeaderText <> "ID" And oObj.HeaderText <> "wID" Then
                SelSorter2.Items.Add(oObj.HeaderText)
            End If
            SelSorter2.Text = MGrid2.Columns("IsTanim1").HeaderText
        Next oObj
        ' Setting index 0 needs each of these combos to already hold at least one item; otherwise
        ' the load throws here.
        SelRel_But1.SelectedIndex = 0
        SelRel_But2.SelectedIndex = 0
        SelBrm_But1.SelectedIndex = 0
        SelBrm_But2.SelectedIndex = 0
        Call SelectionCombo1_SetItems()
        Call SelectionCombo2_SetItems()
        Call MGrid_Enableds()
        Call MGrid2_Enableds()
    End Sub

    ''' <summary>
    ''' Kur1Label and Kur2Label refresh MGrid1's headers and enabled state, while Kur1Label2 and
    ''' Kur2Label2 do the same for MGrid2.
    ''' </summary>
    Private Sub Kur1Label_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kur1Label.TextChanged
        Call SetKurHeaders()
        Call MGrid_Enableds()
    End Sub
    Private Sub Kur2Label_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kur2Label.TextChanged
        Call SetKurHeaders()
        Call MGrid_Enableds()
    End Sub
    Private Sub Kur1Label2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kur1Label2.TextChanged
        Call SetKurHeaders2()
        Call MGrid2_Enableds()
    End Sub
    Private Sub Kur2Label2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kur2Label2.TextChanged
        Call SetKurHeaders2()
        Call MGrid2_Enableds()
    End Sub
#End Region

End Class
