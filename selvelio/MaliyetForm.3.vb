' Moves cost rows between the in-memory arrays MyInceMaliyet and MyKabaMaliyet of
' MaliyetSatiriType and the two grids MGrid1 and MGrid2. MGrid2 uses the same column names as
' MGrid1 with a trailing "1". Loading takes an undo snapshot, clears the grid, presizes it and
' overwrites each row with SetTOMGrid1 or SetTOMGrid2. Saving rebuilds the array from every grid
' row with AddFromMGrid1 or AddFromMGrid2. Rows whose ID lies strictly between -700 and 0 get
' heading styling, and the selection checks reject them. Most methods catch their own exceptions
' and log source, stack trace and message through AddtoAppDebugger instead of passing them to the
' caller.
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form
#Region "MGrid1, 2 Functions"
    ''' <summary>
    ''' Returns False as soon as any selected MGrid1 row is a heading row, otherwise True, so an
    ''' empty selection gives True. For example, ID -5 gives False, while ID -700 or 0 does not
    ''' count as a heading. If reading a cell throws, the exception is logged and the function falls
    ''' off its end, returning the Boolean default False.
    ''' </summary>
    Private Function CheckSel_Mgrid1() As Boolean
        Try
            For Each modelrow As DataGridViewRow In MGrid1.SelectedRows
                ' Both comparisons run on the Object cell value through late binding, and And
                ' evaluates both sides rather than stopping after the first.
                If modelrow.Cells("ID").Value < 0 And modelrow.Cells("ID").Value > -700 Then
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Same heading check as CheckSel_Mgrid1, but for MGrid2, so it reads the suffixed "ID1" column
    ''' instead of "ID".
    ''' </summary>
    Private Function CheckSel_Mgrid2() As Boolean
        Try
            For Each modelrow As DataGridViewRow In MGrid2.SelectedRows
                If modelrow.Cells("ID1").Value < 0 And modelrow.Cells("ID1").Value > -700 Then
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Removes every row so a reload does not keep stale rows; it has no handler of its own, so any
    ''' exception reaches the caller.
    ''' </summary>
    Private Sub ClearMGrid1()
        MGrid1.Rows.Clear()
    End Sub
    Private Sub ClearMGrid2()
        MGrid2.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Returns the Name of the column at the given position; an index out of range is logged and
    ''' the function returns Nothing.
    ''' </summary>
    Private Function MGrid1ColNameByIndex(ByVal index As Integer) As String
        Try
            Return MGrid1.Columns(index).Name
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' MGrid2 counterpart of MGrid1ColNameByIndex; a bad index is logged and Nothing is returned.
    ''' </summary>
    Private Function MGrid2ColNameByIndex(ByVal index As Integer) As String
        Try
            Return MGrid2.Columns(index).Name
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Overwrites the existing row Row of MGrid1 with pSat, so the row must already exist;
    ''' MyInceMaliyetToMGrid1 ensures this by setting RowCount first. The 18 fields are copied one
    ''' by one into columns of the same names, and MGrid1_CheckAutoValues runs only after all of
    ''' them are written. An out-of-range row index is logged and nothing is written.
    ''' </summary>
    Private Sub SetTOMGrid1(ByVal Row As Integer, ByVal pSat As MaliyetSatiriType)
        Try
            Dim i As Integer = Row
            If pSat.ID < 0 And pSat.ID > -700 Then
                MGrid1.Rows(i).DefaultCellStyle.Font = MalHeadFont
                MGrid1.Rows(i).DefaultCellStyle.BackColor = MalHeadBackColor
                MGrid1.Rows(i).DefaultCellStyle.ForeColor = MalHeadForeColor
            Else
                ' Non-heading rows alternate styles by grid row index: row 0, 2, 4 take the even
                ' style and row 3 takes the odd style, because 3 Mod 2 = 1.
                If (i Mod 2 = 0) Then
                    MGrid1.Rows(i).DefaultCellStyle.Font = MalEvenLineFont
                    MGrid1.Rows(i).DefaultCellStyle.BackColor = MalEvenLineBackColor
                    MGrid1.Rows(i).DefaultCellStyle.ForeColor = MalEvenLineForeColor
                Else
                    MGrid1.Rows(i).DefaultCellStyle.Font = MalOddLineFont
                    MGrid1.Rows(i).DefaultCellStyle.BackColor = MalOddLineBackColor
                    MGrid1.Rows(i).DefaultCellStyle.ForeColor = MalOddLineForeColor
                End If
            End If
            ' The column names written here must match those read in AddFromMGrid1, or a load and
            ' save round trip would lose or swap fields.
            MGrid1("ID", i).Value = pSat.ID
            MGrid1("wID", i).Value = pSat.wID
            MGrid1("IsTanim", i).Value = pSat.IsTanim
            MGrid1("Comment", i).Value = pSat.Comment
            MGrid1("Birim", i).Value = pSat.Birim
            MGrid1("Miktar", i).Value = pSat.Miktar
            MGrid1("MalzemeBRM", i).Value = pSat.MalzemeBRM
            MGrid1("IsciBRM", i).Value = pSat.IsciBRM
            MGrid1("MalzemeFCT", i).Value = pSat.MalzemeFCT
            MGrid1("IsciFCT", i).Value = pSat.IsciFCT
            MGrid1("KDV", i).Value = pSat.KDV
            MGrid1("KDVTutar", i).Value = pSat.KDVTutar
            MGrid1("Kur1FCT", i).Value = pSat.Kur1FCT
            MGrid1("Kur2FCT", i).Value = pSat.Kur2FCT
            MGrid1("Kur1Top", i).Value = pSat.Kur1Top
            MGrid1("Kur2Top", i).Value = pSat.Kur2Top
            MGrid1("Kur1TopKDV", i).Value = pSat.Kur1TopKDV
            MGrid1("Kur2TopKDV", i).Value = pSat.Kur2TopKDV
            MGrid1_CheckAutoValues(i)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' MGrid2 counterpart of SetTOMGrid1 using the suffixed column names such as "ID1" and
    ''' "Kur2TopKDV1"; the styling rules and the final MGrid2_CheckAutoValues call are the same.
    ''' </summary>
    Private Sub SetTOMGrid2(ByVal Row As Integer, ByVal pSat As MaliyetSatiriType)
        Try
            Dim i As Integer = Row
            If pSat.ID < 0 And pSat.ID > -700 Then
                MGrid2.Rows(i).DefaultCellStyle.Font = MalHeadFont
                MGrid2.Rows(i).DefaultCellStyle.BackColor = MalHeadBackColor
                MGrid2.Rows(i).DefaultCellStyle.ForeColor = MalHeadForeColor
            Else
                If (i Mod 2 = 0) Then
                    MGrid2.Rows(i).DefaultCellStyle.Font = MalEvenLineFont
                    MGrid2.Rows(i).DefaultCellStyle.BackColor = MalEvenLineBackColor
                    MGrid2.Rows(i).DefaultCellStyle.ForeColor = MalEvenLineForeColor
                Else
                    MGrid2.Rows(i).DefaultCellStyle.Font = MalOddLineFont
                    MGrid2.Rows(i).DefaultCellStyle.BackColor = MalOddLineBackColor
                    MGrid2.Rows(i).DefaultCellStyle.ForeColor = MalOddLineForeColor
                End If
            End If
            MGrid2("ID1", i).Value = pSat.ID
            MGrid2("wID1", i).Value = pSat.wID
            MGrid2("IsTanim1", i).Value = pSat.IsTanim
            MGrid2("Comment1", i).Value = pSat.Comment
            MGrid2("Birim1", i).Value = pSat.Birim
            MGrid2("Miktar1", i).Value = pSat.Miktar
            MGrid2("MalzemeBRM1", i).Value = pSat.MalzemeBRM
            MGrid2("IsciBRM1", i).Value = pSat.IsciBRM
            MGrid2("MalzemeFCT1", i).Value = pSat.MalzemeFCT
            MGrid2("IsciFCT1", i).Value = pSat.IsciFCT
            MGrid2("KDV1", i).Value = pSat.KDV
            MGrid2("KDVTutar1", i).Value = pSat.KDVTutar
            MGrid2("Kur1FCT1", i).Value = pSat.Kur1FCT
            MGrid2("Kur2FCT1", i).Value = pSat.Kur2FCT
            MGrid2("Kur1Top1", i).Value = pSat.Kur1Top
            MGrid2("Kur2Top1", i).Value = pSat.Kur2Top
            MGrid2("Kur1TopKDV1", i).Value = pSat.Kur1TopKDV
            MGrid2("Kur2TopKDV1", i).Value = pSat.Kur2TopKDV
            MGrid2_CheckAutoValues(i)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Appends one row and fills it; the index is taken after Rows.Add, so a grid holding 4 rows
    ''' grows to 5 and fills index 4, which takes the even style. Apart from adding the row first,
    ''' the styling and field copying are the same as in SetTOMGrid1.
    ''' </summary>
    Private Sub AddTOMGrid1(ByVal pSat As MaliyetSatiriType)
        Try
            MGrid1.Rows.Add()
            Dim i As Integer = MGrid1.RowCount - 1
            If pSat.ID < 0 And pSat.ID > -700 Then
                MGrid1.Rows(i).DefaultCellStyle.Font = MalHeadFont
                MGrid1.Rows(i).DefaultCellStyle.BackColor = MalHeadBackColor
                MGrid1.Rows(i).DefaultCellStyle.ForeColor = MalHeadForeColor
            Else
                If (i Mod 2 = 0) Then
                    MGrid1.Rows(i).DefaultCellStyle.Font = MalEvenLineFont
                    MGrid1.Rows(i).DefaultCellStyle.BackColor = MalEvenLineBackColor
                    MGrid1.Rows(i).DefaultCellStyle.ForeColor = MalEvenLineForeColor
                Else
                    MGrid1.Rows(i).DefaultCellStyle.Font = MalOddLineFont
                    MGrid1.Rows(i).DefaultCellStyle.BackColor = MalOddLineBackColor
                    MGrid1.Rows(i).DefaultCellStyle.ForeColor = MalOddLineForeColor
                End If
            End If
            MGrid1("ID", i).Value = pSat.ID
            MGrid1("wID", i).Value = pSat.wID
            MGrid1("IsTanim", i).Value = pSat.IsTanim
            MGrid1("Comment", i).Value = pSat.Comment
            MGrid1("Birim", i).Value = pSat.Birim
            MGrid1("Miktar", i).Value = pSat.Miktar
            MGrid1("MalzemeBRM", i).Value = pSat.MalzemeBRM
            MGrid1("IsciBRM", i).Value = pSat.IsciBRM
            MGrid1("MalzemeFCT", i).Value = pSat.MalzemeFCT
            MGrid1("IsciFCT", i).Value = pSat.IsciFCT
            MGrid1("KDV", i).Value = pSat.KDV
            MGrid1("KDVTutar", i).Value = pSat.KDVTutar
            MGrid1("Kur1FCT", i).Value = pSat.Kur1FCT
            MGrid1("Kur2FCT", i).Value = pSat.Kur2FCT
            MGrid1("Kur1Top", i).Value = pSat.Kur1Top
            MGrid1("Kur2Top", i).Value = pSat.Kur2Top
            MGrid1("Kur1TopKDV", i).Value = pSat.Kur1TopKDV
            MGrid1("Kur2TopKDV", i).Value = pSat.Kur2TopKDV
            MGrid1_CheckAutoValues(i)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' MGrid2 counterpart of AddTOMGrid1: it appends a row at RowCount - 1 and fills it through the
    ''' suffixed column names.
    ''' </summary>
    Private Sub AddTOMGrid2(ByVal pSat As MaliyetSatiriType)
        Try
            MGrid2.Rows.Add()
            Dim i As Integer = MGrid2.RowCount - 1
            If pSat.ID < 0 And pSat.ID > -700 Then
                MGrid2.Rows(i).DefaultCellStyle.Font = MalHeadFont
                MGrid2.Rows(i).DefaultCellStyle.BackColor = MalHeadBackColor
                MGrid2.Rows(i).DefaultCellStyle.ForeColor = MalHeadForeColor
            Else
                If (i Mod 2 = 0) Then
                    MGrid2.Rows(i).DefaultCellStyle.Font = MalEvenLineFont
                    MGrid2.Rows(i).DefaultCellStyle.BackColor = MalEvenLineBackColor
                    MGrid2.Rows(i).DefaultCellStyle.ForeColor = MalEvenLineForeColor
                Else
                    MGrid2.Rows(i).DefaultCellStyle.Font = MalOddLineFont
                    MGrid2.Rows(i).DefaultCellStyle.BackColor = MalOddLineBackColor
                    MGrid2.Rows(i).DefaultCellStyle.ForeColor = MalOddLineForeColor
                End If
            End If
            MGrid2("ID1", i).Value = pSat.ID
            MGrid2("wID1", i).Value = pSat.wID
            MGrid2("IsTanim1", i).Value = pSat.IsTanim
            MGrid2("Comment1", i).Value = pSat.Comment
            MGrid2("Birim1", i).Value = pSat.Birim
            MGrid2("Miktar1", i).Value = pSat.Miktar
            MGrid2("MalzemeBRM1", i).Value = pSat.MalzemeBRM
            MGrid2("IsciBRM1", i).Value = pSat.IsciBRM
            MGrid2("MalzemeFCT1", i).Value = pSat.MalzemeFCT
            MGrid2("IsciFCT1", i).Value = pSat.IsciFCT
            MGrid2("KDV1", i).Value = pSat.KDV
            MGrid2("KDVTutar1", i).Value = pSat.KDVTutar
            MGrid2("Kur1FCT1", i).Value = pSat.Kur1FCT
            MGrid2("Kur2FCT1", i).Value = pSat.Kur2FCT
            MGrid2("Kur1Top1", i).Value = pSat.Kur1Top
            MGrid2("Kur2Top1", i).Value = pSat.Kur2Top
            MGrid2("Kur1TopKDV1", i).Value = pSat.Kur1TopKDV
            MGrid2("Kur2TopKDV1", i).Value = pSat.Kur2TopKDV
            MGrid2_CheckAutoValues(i)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies row Row of MGrid1 back into pSat; because pSat is ByRef, passing an array element
    ''' fills that element in place. Each Object cell value goes through Visual Basic's implicit
    ''' conversion to the field's type. If one conversion throws, the fields read before it keep
    ''' their new values and the rest keep their old ones, because the method logs the exception and
    ''' returns.
    ''' </summary>
    Private Sub AddFromMGrid1(ByVal Row As Integer, ByRef pSat As MaliyetSatiriType)
        Try
            Dim i As Integer = Row
            pSat.ID = MGrid1("ID", i).Value
            pSat.wID = MGrid1("wID", i).Value
            pSat.IsTanim = MGrid1("IsTanim", i).Value
            pSat.Comment = MGrid1("Comment", i).Value
            pSat.Birim = MGrid1("Birim", i).Value
            pSat.Miktar = MGrid1("Miktar", i).Value
            pSat.MalzemeBRM = MGrid1("MalzemeBRM", i).Value
            pSat.IsciBRM = MGrid1("IsciBRM", i).Value
            pSat.MalzemeFCT = MGrid1("MalzemeFCT", i).Value
            pSat.IsciFCT = MGrid1("IsciFCT", i).Value
            pSat.KDV = MGrid1("KDV", i).Value
            pSat.KDVTutar = MGrid1("KDVTutar", i).Value
            pSat.Kur1FCT = MGrid1("Kur1FCT", i).Value
            pSat.Kur2FCT = MGrid1("Kur2FCT", i).Value
            pSat.Kur1Top = MGrid1("Kur1Top", i).Value
            pSat.Kur2Top = MGrid1("Kur2Top", i).Value
            pSat.Kur1TopKDV = MGrid1("Kur1TopKDV", i).Value
            pSat.Kur2TopKDV = MGrid1("Kur2TopKDV", i).Value
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' MGrid2 counterpart of AddFromMGrid1, reading the suffixed column names; a failed conversion
    ''' likewise leaves pSat only partly updated.
    ''' </summary>
    Private Sub AddFromMGrid2(ByVal Row As Integer, ByRef pSat As MaliyetSatiriType)
        Try
            Dim i As Integer = Row
            pSat.ID = MGrid2("ID1", i).Value
            pSat.wID = MGrid2("wID1", i).Value
            pSat.IsTanim = MGrid2("IsTanim1", i).Value
            pSat.Comment = MGrid2("Comment1", i).Value
            pSat.Birim = MGrid2("Birim1", i).Value
            pSat.Miktar = MGrid2("Miktar1", i).Value
            pSat.MalzemeBRM = MGrid2("MalzemeBRM1", i).Value
            pSat.IsciBRM = MGrid2("IsciBRM1", i).Value
            pSat.MalzemeFCT = MGrid2("MalzemeFCT1", i).Value
            pSat.IsciFCT = MGrid2("IsciFCT1", i).Value
            pSat.KDV = MGrid2("KDV1", i).Value
            pSat.KDVTutar = MGrid2("KDVTutar1", i).Value
            pSat.Kur1FCT = MGrid2("Kur1FCT1", i).Value
            pSat.Kur2FCT = MGrid2("Kur2FCT1", i).Value
            pSat.Kur1Top = MGrid2("Kur1Top1", i).Value
            pSat.Kur2Top = MGrid2("Kur2Top1", i).Value
            pSat.Kur1TopKDV = MGrid2("Kur1TopKDV1", i).Value
            pSat.Kur2TopKDV = MGrid2("Kur2TopKDV1", i).Value
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads MyInceMaliyet into MGrid1. The undo snapshot is taken before ClearMGrid1, so it holds
    ''' the grid's previous contents. Edit mode is switched on before the Try and off after it, so
    ''' it is reset whether loading succeeds or fails.
    ''' </summary>
    Private Sub MyInceMaliyetToMGrid1()
        MGrid1EditMode(True)
        Try
            SetUndo_MGrid1()
            ClearMGrid1()
            ' With no array, Exit Try leaves the grid cleared, with the undo snapshot already
            ' taken, and still reaches MGrid1EditMode(False).
            If IsNothing(MyInceMaliyet) Then Exit Try
            ' A zero-length array gives cnt = -1, so RowCount becomes 0 and the loop body never
            ' runs.
            Dim cnt As Long = MyInceMaliyet.Length - 1
            ' Presizing lets SetTOMGrid1 overwrite rows by index instead of adding them one at a
            ' time; for example, 3 records give RowCount 3 and indexes 0 to 2.
            MGrid1.RowCount = cnt + 1
            ProjeFunc.AppWorking(True)
            Dim begin As DateTime = Now
            Dim i As Long
            For i = 0 To cnt
                ' Reports the current index to the progress bar against the range 0 to cnt.
                PBar1Move(i, 0, cnt)
                SetTOMGrid1(i, MyInceMaliyet(i))
            Next
            ' After the For loop, i is cnt + 1; this brings it back to the last index filled.
            i -= 1
            Dim finish As DateTime = Now
            ' The elapsed time is logged as a TimeSpan string for timing the load.
            ProjeFunc.AddtoAppDebugger("MyInceMaliyetToMGrid1() Run Time : " & finish.Subtract(begin).ToString)
            ProjeFunc.AppWorking(False)
        Catch ex As Exception
            ' Clears the busy state here too, so a failure partway through the load does not leave
            ' the application marked as working.
            ProjeFunc.AppWorking(False)
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
        ' Sits outside the Try, so edit mode is switched off on both the success and failure
        ' paths.
        MGrid1EditMode(False)
    End Sub
    ''' <summary>
    ''' Loads MyKabaMaliyet into MGrid2 in the same order as MyInceMaliyetToMGrid1: undo snapshot,
    ''' clear, presize, fill with progress, and edit mode reset outside the Try.
    ''' </summary>
    Private Sub MyKabaMaliyetToMGrid2()
        MGrid2EditMode(True)
        Try
            SetUndo_MGrid2()
            ClearMGrid2()
            ' A missing array leaves MGrid2 empty after the undo snapshot, and edit mode is still
            ' switched off below.
            If IsNothing(MyKabaMaliyet) Then Exit Try
            Dim cntmin1 As Long = MyKabaMaliyet.Length - 1
            MGrid2.RowCount = cntmin1 + 1
            ProjeFunc.AppWorking(True)
            Dim begin As DateTime = Now
            Dim i As Long
            For i = 0 To cntmin1
                PBar1Move(i, 0, cntmin1)
                SetTOMGrid2(i, MyKabaMaliyet(i))
            Next
            i -= 1
            Dim finish As DateTime = Now
            ProjeFunc.AddtoAppDebugger("MyKabamaliyetToMGrid2() Run Time : " & finish.Subtract(begin).ToString)
            ProjeFunc.AppWorking(False)
        Catch ex As Exception
            ProjeFunc.AppWorking(False)
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
        MGrid2EditMode(False)
    End Sub
    ''' <summary>
    ''' Rebuilds MyInceMaliyet from every MGrid1 row. ReDim without Preserve discards the old array,
    ''' so rows deleted in the grid also disappear from the data. For example, 5 rows give cntmin1 =
    ''' 4 and an array of 5 elements, while an empty grid gives ReDim to -1, which makes a
    ''' zero-length array.
    ''' </summary>
    Private Sub MGrid1ToMyInceMaliyet()
        Dim i As Integer
        Dim cntmin1 As Integer
        Try
            cntmin1 = MGrid1.RowCount - 1
            ReDim MyInceMaliyet(cntmin1)
            For i = 0 To cntmin1
                ' AddFromMGrid1 logs its own conversion errors, so a bad row does not stop the
                ' loop; that element is left only partly filled.
                AddFromMGrid1(i, MyInceMaliyet(i))
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds MyKabaMaliyet from every MGrid2 row in the same way; old contents are replaced and
    ''' an empty grid yields a zero-length array.
    ''' </summary>
    Private Sub MGrid2ToMyKabaMaliyet()
        Dim i As Integer
        Dim cntmin1 As Integer
        Try
            cntmin1 = MGrid2.RowCount - 1
            ReDim MyKabaMaliyet(cntmin1)
            For i = 0 To cntmin1
                AddFromMGrid2(i, MyKabaMaliyet(i))
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Relabels the six currency columns of MGrid1 from the current text of Kur1Label and
    ''' Kur2Label, so it must be called again whenever that text changes. For example, a label
    ''' reading "EUR" gives "EUR Kuru", "EUR Top." and "EUR Top.+KDV". Only MGrid1 headers are
    ''' changed here, and a missing column name is logged, leaving the remaining headers unchanged.
    ''' </summary>
    Private Sub SetKurHeaders()
        Try
            MGrid1.Columns("Kur1FCT").HeaderCell.Value = Kur1Label.Text & " Kuru"
            MGrid1.Columns("Kur1Top").HeaderCell.Value = Kur1Label.Text & " Top."
            MGrid1.Columns("Kur1TopKDV").HeaderCell.Value = Kur1Label.Text & " Top.+KDV"
            MGrid1.Columns("Kur2FCT").HeaderCell.Value = Kur2Label.Text & " Kuru"
            MGrid1.Columns("Kur2Top").HeaderCell.Value = Kur2Label.Text & " Top."
            MGrid1.Columns("Kur2TopKDV").HeaderCell.Value = Kur2Label.Text & " Top.+KDV"
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub
#End Region
End Class
