' Supports the two cost grids of MaliyetForm: it names currency columns after the rate labels,
' swaps rows, makes section titles unique and lists them in selection combos, and looks up stored
' values for an item inside the first section. On load, the project's InceMaliyet and KabaMaliyet
' tables are copied into working fields and pushed into MGrid1 and MGrid2; on closing, the grids
' are pulled back and compared with the project. Grid 1 uses plain column names and grid 2 the
' same names with a 1 suffix. Helper methods catch every exception, write its source, stack trace
' and message through AddtoAppDebugger, and return without rethrowing, so a failed step leaves the
' form running.
Imports selvelio.DefMod
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Excel
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the six grid 2 currency headers from the current Kur1Label2 and Kur2Label2 texts, so
    ''' renaming a rate label renames its columns; for a label reading X the headers become "X
    ''' Kuru", "X Top." and "X Top.+KDV".
    ''' </summary>
    Private Sub SetKurHeaders2()
        Try
            MGrid2.Columns("Kur1FCT1").HeaderCell.Value = Kur1Label2.Text & " Kuru"
            MGrid2.Columns("Kur1Top1").HeaderCell.Value = Kur1Label2.Text & " Top."
            MGrid2.Columns("Kur1TopKDV1").HeaderCell.Value = Kur1Label2.Text & " Top.+KDV"

            MGrid2.Columns("Kur2FCT1").HeaderCell.Value = Kur2Label2.Text & " Kuru"
            MGrid2.Columns("Kur2Top1").HeaderCell.Value = Kur2Label2.Text & " Top."
            MGrid2.Columns("Kur2TopKDV1").HeaderCell.Value = Kur2Label2.Text & " Top.+KDV"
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
    ''' Exchanges two rows of grid 1 by reading both into MaliyetSatiriType buffers through
    ''' AddFromMGrid1 and writing each back at the other row with SetTOMGrid1.
    ''' </summary>
    Private Sub MGrid1SwapSatir(ByVal pRow1 As Long, ByVal pRow2 As Long)
        Try
            Dim mTempStr1 As New DefMod.MaliyetSatiriType
            Dim mTempStr2 As New DefMod.MaliyetSatiriType
            ' Both rows are read before either is written, because writing pRow1 first would
            ' overwrite the data that pRow2 must receive.
            AddFromMGrid1(pRow1, mTempStr1)
            AddFromMGrid1(pRow2, mTempStr2)
            SetTOMGrid1(pRow1, mTempStr2)
            SetTOMGrid1(pRow2, mTempStr1)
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
    ''' Grid 2 counterpart of MGrid1SwapSatir, using AddFromMGrid2 and SetTOMGrid2 with the same
    ''' read-both-then-write order.
    ''' </summary>
    Private Sub MGrid2SwapSatir(ByVal pRow1 As Long, ByVal pRow2 As Long)
        Try
            Dim mTempStr1 As New DefMod.MaliyetSatiriType
            Dim mTempStr2 As New DefMod.MaliyetSatiriType
            AddFromMGrid2(pRow1, mTempStr1)
            AddFromMGrid2(pRow2, mTempStr2)
            SetTOMGrid2(pRow1, mTempStr2)
            SetTOMGrid2(pRow2, mTempStr1)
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
    ''' Makes header titles in grid 1 unique: a row whose ID lies between -5 and -1 is a header, and
    ''' each later header with the same IsTanim gets a numbered suffix. With three headers all named
    ''' A, the first pass renames the second and third to A(1) and A(2); later passes compare
    ''' against the renamed text, so nothing else changes and running it again leaves these titles
    ''' as they are.
    ''' </summary>
    Private Sub MGrid1_CheckForSameHeaders()
        Dim mCurrRow As Integer
        Dim mCheckRow As Integer
        Dim mRowNumber As Integer
        Try
            mRowNumber = 1
            For mCurrRow = 0 To MGrid1.Rows.Count - 1
                If (MGrid1.Rows(mCurrRow).Cells("ID").Value <= -1 And MGrid1.Rows(mCurrRow).Cells("ID").Value >= -5) Then

                    ' The counter restarts for every header, so the suffixes count only the copies
                    ' of that one title.
                    mRowNumber = 1
                    For mCheckRow = mCurrRow + 1 To MGrid1.Rows.Count - 1
                        If (MGrid1.Rows(mCheckRow).Cells("ID").Value <= -1 And MGrid1.Rows(mCheckRow).Cells("ID").Value >= -5) Then
                            If (MGrid1.Rows(mCheckRow).Cells("IsTanim").Value = MGrid1.Rows(mCurrRow).Cells("IsTanim").Value) Then
                                ' Renaming in place means later outer iterations see the suffixed
                                ' text and do not match it again.
                                MGrid1.Rows(mCheckRow).Cells("IsTanim").Value &= "(" & mRowNumber & ")"
                                mRowNumber = mRowNumber + 1
                            End If
                        End If
                    Next
                End If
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
    ''' <summary>
    ''' Same renaming for grid 2 on the ID1 and IsTanim1 columns, with headers also taken as rows
    ''' whose ID1 lies between -5 and -1.
    ''' </summary>
    Private Sub MGrid2_CheckForSameHeaders()
        Dim mCurrRow As Integer
        Dim mCheckRow As Integer
        Dim mRowNumber As Integer
        Try
            mRowNumber = 1
            For mCurrRow = 0 To MGrid2.Rows.Count - 1
                If (MGrid2.Rows(mCurrRow).Cells("ID1").Value <= -1 And MGrid2.Rows(mCurrRow).Cells("ID1").Value >= -5) Then
                    mRowNumber = 1
                    For mCheckRow = mCurrRow + 1 To MGrid2.Rows.Count - 1
                        If (MGrid2.Rows(mCheckRow).Cells("ID1").Value <= -1 And MGrid2.Rows(mCheckRow).Cells("ID1").Value >= -5) Then
                            If (MGrid2.Rows(mCheckRow).Cells("IsTanim1").Value = MGrid2.Rows(mCurrRow).Cells("IsTanim1").Value) Then
                                MGrid2.Rows(mCheckRow).Cells("IsTanim1").Value &= "(" & mRowNumber & ")"
                                mRowNumber = mRowNumber + 1
                            End If
                        End If
                    Next
                End If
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

    ''' <summary>
    ''' Refills Selection_Combo1 with the IsTanim of every grid 1 row whose ID lies between -5 and
    ''' -1, in grid order, so item 0 is the topmost header title, which GetValueFromGenel uses as
    ''' its section.
    ''' </summary>
    Private Sub SelectionCombo1_SetItems()
        Dim mRow As DataGridViewRow
        Try
            Selection_Combo1.Items.Clear()
            ' Titles are made unique first so that each combo entry is distinct and equals the
            ' text now in its grid cell, which later matches compare against.
            MGrid1_CheckForSameHeaders()
            For Each mRow In MGrid1.Rows
                Dim mXVal = mRow.Cells("ID").Value
                If (mXVal >= -5 AndAlso mXVal <= -1) Then
                    Selection_Combo1.Items.Add(mRow.Cells("IsTanim").Value)
                End If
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
    ''' <summary>
    ''' Refills Selection_Combo2 from grid 2, listing IsTanim1 for rows whose ID1 lies between -20
    ''' and -10, after duplicates are renamed through MGrid2_CheckForSameHeaders.
    ''' </summary>
    Private Sub SelectionCombo2_SetItems()
        Dim mRow As DataGridViewRow
        Try
            Selection_Combo2.Items.Clear()
            MGrid2_CheckForSameHeaders()
            For Each mRow In MGrid2.Rows
                Dim mXVal = mRow.Cells("ID1").Value
                If (mXVal >= -20 AndAlso mXVal <= -10) Then
                    Selection_Combo2.Items.Add(mRow.Cells("IsTanim1").Value)
                End If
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

    ''' <summary>
    ''' Looks up an item in the grid 1 section titled by the first Selection_Combo1 entry and copies
    ''' its unit prices, factors, KDV and both rate factors into the ByRef arguments. The section
    ''' runs from the row after the title row to the row before the next row with ID -66. The first
    ''' row in that range whose IsTanim and Birim both equal the arguments supplies the values; if
    ''' none matches, or the title, the -66 row or any combo item is missing, no argument is
    ''' assigned and the caller keeps what it passed in.
    ''' </summary>
    Private Sub GetValueFromGenel(ByVal pIsTanim As String, ByVal pBirim As String,
                                  ByRef pMalzemeBRM As Single, ByRef pIsciBRM As Single,
                                  ByRef pMalzemeFCT As Single, ByRef pIsciFCT As Single,
                                  ByRef pKDV As Single, ByRef pKur1FCT As Single,
                                  ByRef pKur2FCT As Single)
        Try
            Dim mRowAlt, mRowUst As MaliyetSatiriType

            Dim mRow As DataGridViewRow


            ' -100 marks a bound not yet found; row indexes are never negative, so it cannot
            ' collide with a real row.
            Dim mGenMillStartRow As Long = -100
            Dim mGenMillEndRow As Long = -100
            Dim mGenelBaslik As Object = Selection_Combo1.Items(0).ToString()


            For Each mRow In MGrid1.Rows

                If (mRow.Cells("ID").Value < 0 And mRow.Cells("IsTanim").Value = mGenelBaslik) Then
                    mGenMillStartRow = mRow.Index + 1
                End If
                ' The end is taken only once a start exists, so a -66 row above the title is
                ' ignored.
                If (mRow.Cells("ID").Value = -66 AndAlso mGenMillStartRow <> -100) Then
                    mGenMillEndRow = mRow.Index - 1
                End If
                If (Not (mGenMillStartRow = -100) And Not (mGenMillEndRow = -100)) Then Exit For
            Next

            Dim mCount As Integer
            ' Example: a title at row 4 and ID -66 at row 9 give start 5 and end 8, so only rows 5
            ' to 8 are searched.
            For mCount = mGenMillStartRow To mGenMillEndRow
                If (MGrid1.Rows(mCount).Cells("IsTanim").Value = pIsTanim And MGrid1.Rows(mCount).Cells("Birim").Value = pBirim) Then

                    pMalzemeBRM = MGrid1.Rows(mCount).Cells("MalzemeBRM").Value
                    pIsciBRM = MGrid1.Rows(mCount).Cells("IsciBRM").Value

                    pMalzemeFCT = MGrid1.Rows(mCount).Cells("MalzemeFCT").Value
                    pIsciFCT = MGrid1.Rows(mCount).Cells("IsciFCT").Value
                    pKDV = MGrid1.Rows(mCount).Cells("KDV").Value

                    pKur1FCT = MGrid1.Rows(mCount).Cells("Kur1FCT").Value
                    pKur2FCT = MGrid1.Rows(mCount).Cells("Kur2FCT").Value
                    ' Stops at the first match, so a duplicate IsTanim and Birim pair further down
                    ' is never read.
                    Exit For
                End If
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
    ''' <summary>
    ''' Grid 2 version of GetValueFromGenel, reading the 1-suffixed columns with the same section
    ''' bounds, first-match rule and behaviour when nothing is found.
    ''' </summary>
    Private Sub GetValueFromGenel2(ByVal pIsTanim As String, ByVal pBirim As String,
                                   ByRef pMalzemeBRM As Single, ByRef pIsciBRM As Single,
                                   ByRef pMalzemeFCT As Single, ByRef pIsciFCT As Single,
                                    ByRef pKDV As Single, ByRef pKur1FCT As Single,
                                    ByRef pKur2FCT As Single)
        Try
            Dim mRowAlt, mRowUst As MaliyetSatiriType

            Dim mRow As DataGridViewRow


            Dim mGenMillStartRow As Long = -100
            Dim mGenMillEndRow As Long = -100
            ' The section title comes from the first item of Selection_Combo2, grid 2's own
            ' headers, and is matched against IsTanim1 in grid 2.
            Dim mGenelBaslik As Object = Selection_Combo2.Items(0).ToString()


            For Each mRow In MGrid2.Rows

                If (mRow.Cells("ID1").Value < 0 And mRow.Cells("IsTanim1").Value = mGenelBaslik) Then
                    mGenMillStartRow = mRow.Index + 1
                End If
                If (mRow.Cells("ID1").Value = -66 AndAlso mGenMillStartRow <> -100) Then
                    mGenMillEndRow = mRow.Index - 1
                End If
                If (Not (mGenMillStartRow = -100) And Not (mGenMillEndRow = -100)) Then Exit For
            Next

            Dim mCount As Integer
            ' Bounds are found as in grid 1: after the matching title row and before the next row
            ' whose ID1 is -66.
            For mCount = mGenMillStartRow To mGenMillEndRow
                If (MGrid2.Rows(mCount).Cells("IsTanim1").Value = pIsTanim And MGrid2.Rows(mCount).Cells("Birim1").Value = pBirim) Then

                    pMalzemeBRM = MGrid2.Rows(mCount).Cells("MalzemeBRM1").Value
                    pIsciBRM = MGrid2.Rows(mCount).Cells("IsciBRM1").Value
                    pMalzemeFCT = MGrid2.Rows(mCount).Cells("MalzemeFCT1").Value
                    pIsciFCT = MGrid2.Rows(mCount).Cells("IsciFCT1").Value
                    pKDV = MGrid2.Rows(mCount).Cells("KDV1").Value

                    pKur1FCT = MGrid2.Rows(mCount).Cells("Kur1FCT1").Value
                    pKur2FCT = MGrid2.Rows(mCount).Cells("Kur2FCT1").Value
                    Exit For
                End If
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

    ''' <summary>
    ''' Shows the 1-based position of grid 1's current row and the row count; for example, the third
    ''' of ten rows gives Satır:3/10.
    ''' </summary>
    Private Sub SetToLabelSatir1()
        Try
            ' Clearing first means that when there is no current row and the next line throws, the
            ' label stays empty instead of showing a stale position.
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
    ''' <summary>
    ''' Grid 2 counterpart of SetToLabelSatir1, with the same blank-on-failure behaviour.
    ''' </summary>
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

    ''' <summary>
    ''' The grids are copied back into MyInceMaliyet and MyKabaMaliyet first, so the comparison sees
    ''' unsaved edits. It compares the rows field by field, as the copies are always new arrays. Yes
    ''' stores both tables in the project, No closes without storing, and Cancel keeps the form
    ''' open. When neither table differs, no prompt appears and the form closes.
    ''' </summary>
    Private Sub MaliyetForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MGrid1ToMyInceMaliyet()
        MGrid2ToMyKabaMaliyet()

        ' The flag is set before any prompt and only the Cancel branch resets it, so every path
        ' that lets the form close leaves it True.
        MaliyetFormClosed = True
        ' Either table differing is enough to prompt; Or evaluates both comparisons.
        If Not StructuralComparisons.StructuralEqualityComparer.Equals(MyInceMaliyet, MyProje.InceMaliyet) Or Not StructuralComparisons.StructuralEqualityComparer.Equals(MyKabaMaliyet, MyProje.KabaMaliyet) Then
            Dim mResult As DialogResult = MessageBox.Show("Maliyet tablolarını kapatmadan önce kaydetmek istiyormusunuz?", "Maliyet Tablosu Kapat", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If mResult = DialogResult.Yes Then
                MyProje.InceMaliyet = MyInceMaliyet
                MyProje.KabaMaliyet = MyKabaMaliyet
                MaliyetFormClosed = True
            ElseIf mResult = DialogResult.Cancel Then
                ' The flag returns to False alongside e.Cancel so that code reading
                ' MaliyetFormClosed sees the form as still open.
                e.Cancel = True
                MaliyetFormClosed = False
            Else
                MaliyetFormClosed = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form in a fixed order: flag and title, currency headers, working copies of both
    ''' project tables, grid contents, sorter and option combos, section combos, then the enabled
    ''' state of both grids.
    ''' </summary>
    Private Sub MaliyetForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MaliyetFormClosed = False
        Me.Text = "Maliyet : " & MyProje.Name
        Me.SetKurHeaders()
        Me.SetKurHeaders2()

        ' The working fields receive the project's tables before the grids are filled from them;
        ' the closing handler later compares these fields against the same project tables.
        MyInceMaliyet = MyProje.InceMaliyet
        MyKabaMaliyet = MyProje.KabaMaliyet

        MyInceMaliyetToMGrid1()
        MyKabaMaliyetToMGrid2()
        Dim mColumn
        ' Each grid 1 column except those headed ID or wID becomes a sort option, and the default
        ' choice is the IsTanim column's header.
        For Each mColumn In MGrid1.Columns
            If (Not (mColumn.HeaderText = "ID") And Not (mColumn.HeaderText = "wID")) Then
                SelSorter.Items.Add(mColumn.HeaderText)

            End If
            SelSorter.Text = MGrid1.Columns("IsTanim").HeaderText
        Next

        ' Grid 2 sort options are built the same way, defaulting to the IsTanim1 header.
        For Each mColumn In MGrid2.Columns
            If (Not (mColumn.HeaderText = "ID") And Not (mColumn.HeaderText = "wID")) Then
                SelSorter2.Items.Add(mColumn.HeaderText)
            End If
            SelSorter2.Text = MGrid2.Columns("IsTanim1").HeaderText
        Next

        ' Index 0 needs each of these four combos to hold at least one item; unlike the helpers,
        ' Load does not catch exceptions.
        SelRel_But1.SelectedIndex = 0
        SelRel_But2.SelectedIndex = 0
        SelBrm_But1.SelectedIndex = 0
        SelBrm_But2.SelectedIndex = 0

        ' Section combos are filled only after the grids hold data, since they read header rows
        ' from the grids.
        SelectionCombo1_SetItems()
        SelectionCombo2_SetItems()

        MGrid_Enableds()
        MGrid2_Enableds()
    End Sub

    ''' <summary>
    ''' Changing Kur1Label or Kur2Label reruns SetKurHeaders and MGrid_Enableds; both labels share
    ''' these calls.
    ''' </summary>
    Private Sub Kur1Label_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kur1Label.TextChanged
        SetKurHeaders()
        MGrid_Enableds()
    End Sub

    Private Sub Kur2Label_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kur2Label.TextChanged
        SetKurHeaders()
        MGrid_Enableds()
    End Sub
    ''' <summary>
    ''' The grid 2 labels rerun SetKurHeaders2 and MGrid2_Enableds, keeping grid 2's currency
    ''' headers in step with the label text.
    ''' </summary>
    Private Sub Kur1Label2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kur1Label2.TextChanged
        SetKurHeaders2()
        MGrid2_Enableds()
    End Sub

    Private Sub Kur2Label2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kur2Label2.TextChanged
        SetKurHeaders2()
        MGrid2_Enableds()
    End Sub
End Class
