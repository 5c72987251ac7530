' Event handlers for the form's two cost grids, MGrid1 and MGrid2. When a cell in MGrid2 is
' edited, the handler cleans up the typed number and recomputes the dependent totals on that row:
' the row is read into a DefMod.MaliyetSatiriType value, its Auto_ functions are applied, and the
' row is written back. The refresh buttons first record an undo point, then copy the grid into its
' backing array (MyInceMaliyet or MyKabaMaliyet). They then either replace that array with
' project-generated rows or append generated rows to it, redisplay the grid, and re-run the sum
' handler for every selection-combo entry. The delete-all buttons record an undo point and clear a
' grid after confirmation; the handlers with a Try block report exceptions through
' AddtoAppDebugger.
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after an edit to an MGrid2 cell. The column is identified by its name from
    ''' MGrid2ColNameByIndex, not by its position. Which name was edited decides which derived
    ''' fields of the row get recalculated.
    ''' </summary>
    Private Sub MGrid2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MGrid2.CellEndEdit
        Try
            Dim rowIndex, colIndex As Integer
            rowIndex = e.RowIndex : colIndex = e.ColumnIndex
            '--------------------------------------------------------------------------
            Select Case MGrid2ColNameByIndex(e.ColumnIndex)
                ' The identity and text columns (ID1 through Birim1) have empty branches, so
                ' editing them does no conversion or recalculation. The combo and enabled-state
                ' refresh after the Select still runs for them.
                Case "ID1"
                Case "wID1"
                Case "IsTanim1"
                Case "Comment1"
                Case "Birim1"
                Case "Miktar1"
                    ' A value IsNumeric rejects becomes 0 and an accepted value is stored back as
                    ' a Single. For example, typing "abc" leaves 0 in the cell, and typing "3"
                    ' leaves the Single 3, before the row is read below.
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    ' A fresh MV is filled from the edited row by AddFromMGrid2, so the
                    ' recalculation uses the converted cell value together with the row's other
                    ' cells. SetTOMGrid2 then writes the result back to the same row.
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    ' Editing the quantity recomputes both currency totals and both KDV-inclusive
                    ' totals. KDVTutar keeps its stored value, because only the KDV1 branch
                    ' recalculates it.
                    MV.Kur1Top = MV.Auto_Kur1Top
                    MV.Kur2Top = MV.Auto_Kur2Top
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)


                ' Same treatment as Miktar1: the material unit price is converted, then the four
                ' totals are recomputed from the row.
                Case "MalzemeBRM1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.Kur1Top = MV.Auto_Kur1Top
                    MV.Kur2Top = MV.Auto_Kur2Top
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)


                ' Same treatment as Miktar1 for the labour unit price.
                Case "IsciBRM1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.Kur1Top = MV.Auto_Kur1Top
                    MV.Kur2Top = MV.Auto_Kur2Top
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)


                ' Same treatment as Miktar1 for the material factor.
                Case "MalzemeFCT1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.Kur1Top = MV.Auto_Kur1Top
                    MV.Kur2Top = MV.Auto_Kur2Top
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)

                ' Same treatment as Miktar1 for the labour factor.
                Case "IsciFCT1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.Kur1Top = MV.Auto_Kur1Top
                    MV.Kur2Top = MV.Auto_Kur2Top
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)

                ' Of all the branches, only the KDV rate column recalculates KDVTutar. It does so
                ' before the totals, so the totals are computed from a row whose KDVTutar already
                ' matches the new rate.
                Case "KDV1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.KDVTutar = MV.Auto_KDVTutar
                    MV.Kur1Top = MV.Auto_Kur1Top
                    MV.Kur2Top = MV.Auto_Kur2Top
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)

                ' A KDVTutar typed by hand is kept as entered and not recalculated from the rate.
                ' Only the two KDV-inclusive totals are refreshed from it.
                Case "KDVTutar1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)

                ' A change to the first exchange factor recomputes both currency totals, not only
                ' the first one, along with their KDV-inclusive values.
                Case "Kur1FCT1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)

                    MV.Kur1Top = MV.Auto_Kur1Top
                    MV.Kur2Top = MV.Auto_Kur2Top
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)

                ' Same as Kur1FCT1, for the second exchange factor.
                Case "Kur2FCT1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.Kur1Top = MV.Auto_Kur1Top
                    MV.Kur2Top = MV.Auto_Kur2Top
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)

                ' A currency total typed by hand is kept. Only the KDV-inclusive totals are
                ' rebuilt, so the grid can show a total that differs from what Auto_Kur1Top would
                ' compute.
                Case "Kur1Top1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)

                ' Same as Kur1Top1, for the second currency total.
                Case "Kur2Top1"
                    If Not IsNumeric(MGrid2.Item(colIndex, rowIndex).Value) Then
                        MGrid2.Item(colIndex, rowIndex).Value = 0
                    Else
                        MGrid2.Item(colIndex, rowIndex).Value = CSng(MGrid2.Item(colIndex, rowIndex).Value)
                    End If
                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    MV.Kur1TopKDV = MV.Auto_Kur1TopKDV
                    MV.Kur2TopKDV = MV.Auto_Kur2TopKDV
                    SetTOMGrid2(rowIndex, MV)

                ' The KDV-inclusive columns get no numeric conversion and no recalculation. The
                ' row is only passed through MV and written back by SetTOMGrid2.
                Case "Kur1TopKDV1"

                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    SetTOMGrid2(rowIndex, MV)

                ' Same round trip as Kur1TopKDV1, for the second currency.
                Case "Kur2TopKDV1"

                    Dim MV As New DefMod.MaliyetSatiriType
                    AddFromMGrid2(rowIndex, MV)
                    SetTOMGrid2(rowIndex, MV)

            End Select
            '--------------------------------------------------------------------------
            SelectionCombo2_SetItems()
            ' The selection combo and the enabled states are refreshed after every edit, including
            ' edits to columns whose branch does nothing.
            MGrid2_Enableds()
        Catch ex As Exception
            ' An exception is logged with its source, stack trace and message and is not rethrown,
            ' so a failed edit leaves the grid in whatever state it reached.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Every key press in MGrid1 refreshes its row label through SetToLabelSatir1.
    ''' </summary>
    Private Sub MGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MGrid1.KeyDown
        SetToLabelSatir1()
    End Sub
    ''' <summary>
    ''' Every key press in MGrid2 refreshes its row label through SetToLabelSatir2.
    ''' </summary>
    Private Sub MGrid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MGrid2.KeyDown
        SetToLabelSatir2()
    End Sub
    ''' <summary>
    ''' Reloads or extends MGrid1 from the project. The undo snapshot is taken first, and
    ''' MGrid1ToMyInceMaliyet copies the current grid into MyInceMaliyet. The append modes below
    ''' build on that array, so edits still only in the grid are kept.
    ''' </summary>
    Private Sub RefreshLoad_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshLoad_But1.Click
        Try
            SetUndo_MGrid1()
            Me.MGrid1ToMyInceMaliyet()

            ' ImleriAl is True only when the second SelBrm_But1 entry (index 1) is chosen. In that
            ' case each generated row takes its unit, prices, factors and KDV rate from
            ' GetValueFromGenel before being stored.
            Dim ImleriAl As Boolean = IIf(Me.SelBrm_But1.SelectedIndex = 1, True, False)
            ' Index 0 replaces everything after confirmation. Indices 1 to 4 append rows from
            ' Auto_InceMaliyetBloklar, Auto_InceMaliyetDaireler, Auto_InceMaliyetKatlar or
            ' Auto_InceMaliyetOdalar respectively.
            Select Case SelRel_But1.SelectedIndex
                Case 0
                    Dim x As DialogResult
                    x = MessageBox.Show("Bu işlem ekrandaki verilerin silnmesine neden olcaktır, devam etmek istiyormusunuz?", "Proje Maliyetleri Yükle", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If x = Windows.Forms.DialogResult.Yes Then
                        ' MyInceMaliyet is replaced only when the user answers Yes. On No it stays
                        ' as just copied from the grid, but the sum loop below still runs.
                        Me.MyInceMaliyet = MyProje.Auto_InceMaliyet()
                        Me.MyInceMaliyetToMGrid1()
                    End If
                Case 1
                    Dim K() As DefMod.MaliyetSatiriType
                    K = MyProje.Auto_InceMaliyetBloklar()
                    Dim StartIndex = Me.MyInceMaliyet.Length
                    ' ReDim takes an upper bound, not a length. With 5 existing rows and K holding
                    ' 3, the bound becomes 7, so the new rows land at indices 5 to 7 while indices
                    ' 0 to 4 are preserved.
                    ReDim Preserve Me.MyInceMaliyet(MyInceMaliyet.Length + K.Length - 1)
                    For i As Integer = 0 To K.Length - 1
                        If ImleriAl Then
                            ' GetValueFromGenel receives the row's IsTanim along with the fields
                            ' it fills. After it, KDVTutar is recomputed first, then each currency
                            ' total before its KDV-inclusive total, matching the order the
                            ' cell-edit handler uses.
                            Call GetValueFromGenel(K(i).IsTanim, K(i).Birim, K(i).MalzemeBRM, K(i).IsciBRM, K(i).MalzemeFCT, K(i).IsciFCT, K(i).KDV, K(i).Kur1FCT, K(i).Kur2FCT)
                            K(i).KDVTutar = K(i).Auto_KDVTutar()
                            K(i).Kur1Top = K(i).Auto_Kur1Top() : K(i).Kur1TopKDV = K(i).Auto_Kur1TopKDV()
                            K(i).Kur2Top = K(i).Auto_Kur2Top() : K(i).Kur2TopKDV = K(i).Auto_Kur2TopKDV()
                        End If
                        Me.MyInceMaliyet(StartIndex + i) = K(i)
                    Next
                    ReDim Preserve Me.MyInceMaliyet(Me.MyInceMaliyet.Length - 2)
                    ' The grid is rebuilt from the updated array so the appended rows become
                    ' visible.
                    Me.MyInceMaliyetToMGrid1()
                Case 2
                    Dim K() As DefMod.MaliyetSatiriType
                    ' Same append procedure as index 1, with rows from Auto_InceMaliyetDaireler.
                    K = MyProje.Auto_InceMaliyetDaireler()
                    Dim StartIndex = Me.MyInceMaliyet.Length
                    ReDim Preserve Me.MyInceMaliyet(MyInceMaliyet.Length + K.Length - 1)
                    For i As Integer = 0 To K.Length - 1
                        If ImleriAl Then
                            Call GetValueFromGenel(K(i).IsTanim, K(i).Birim, K(i).MalzemeBRM, K(i).IsciBRM, K(i).MalzemeFCT, K(i).IsciFCT, K(i).KDV, K(i).Kur1FCT, K(i).Kur2FCT)
                            K(i).KDVTutar = K(i).Auto_KDVTutar()
                            K(i).Kur1Top = K(i).Auto_Kur1Top() : K(i).Kur1TopKDV = K(i).Auto_Kur1TopKDV()
                            K(i).Kur2Top = K(i).Auto_Kur2Top() : K(i).Kur2TopKDV = K(i).Auto_Kur2TopKDV()
                        End If
                        Me.MyInceMaliyet(StartIndex + i) = K(i)
                    Next
                    ReDim Preserve Me.MyInceMaliyet(Me.MyInceMaliyet.Length - 2)
                    Me.MyInceMaliyetToMGrid1()
                Case 3
                    Dim K() As DefMod.MaliyetSatiriType
                    ' Same append procedure as index 1, with rows from Auto_InceMaliyetKatlar.
                    K = MyProje.Auto_InceMaliyetKatlar()
                    Dim StartIndex = Me.MyInceMaliyet.Length
                    ReDim Preserve Me.MyInceMaliyet(MyInceMaliyet.Length + K.Length - 1)
                    For i As Integer = 0 To K.Length - 1
                        If ImleriAl Then
                            Call GetValueFromGenel(K(i).IsTanim, K(i).Birim, K(i).MalzemeBRM, K(i).IsciBRM, K(i).MalzemeFCT, K(i).IsciFCT, K(i).KDV, K(i).Kur1FCT, K(i).Kur2FCT)
                            K(i).KDVTutar = K(i).Auto_KDVTutar()
                            K(i).Kur1Top = K(i).Auto_Kur1Top() : K(i).Kur1TopKDV = K(i).Auto_Kur1TopKDV()
                            K(i).Kur2Top = K(i).Auto_Kur2Top() : K(i).Kur2TopKDV = K(i).Auto_Kur2TopKDV()
                        End If
                        Me.MyInceMaliyet(StartIndex + i) = K(i)
                    Next
                    ReDim Preserve Me.MyInceMaliyet(Me.MyInceMaliyet.Length - 2)
                    Me.MyInceMaliyetToMGrid1()
                Case 4
                    Dim K() As DefMod.MaliyetSatiriType
                    ' Same append procedure as index 1, with rows from Auto_InceMaliyetOdalar.
                    K = MyProje.Auto_InceMaliyetOdalar()
                    Dim StartIndex = Me.MyInceMaliyet.Length
                    ReDim Preserve Me.MyInceMaliyet(MyInceMaliyet.Length + K.Length - 1)
                    For i As Integer = 0 To K.Length - 1
                        If ImleriAl Then
                            Call GetValueFromGenel(K(i).IsTanim, K(i).Birim, K(i).MalzemeBRM, K(i).IsciBRM, K(i).MalzemeFCT, K(i).IsciFCT, K(i).KDV, K(i).Kur1FCT, K(i).Kur2FCT)
                            K(i).KDVTutar = K(i).Auto_KDVTutar()
                            K(i).Kur1Top = K(i).Auto_Kur1Top() : K(i).Kur1TopKDV = K(i).Auto_Kur1TopKDV()
                            K(i).Kur2Top = K(i).Auto_Kur2Top() : K(i).Kur2TopKDV = K(i).Auto_Kur2TopKDV()
                        End If
                        Me.MyInceMaliyet(StartIndex + i) = K(i)
                    Next
                    ReDim Preserve Me.MyInceMaliyet(Me.MyInceMaliyet.Length - 2)
                    Me.MyInceMaliyetToMGrid1()
            End Select
            ' The combo items are rebuilt from the new data. Each item is then selected in turn
            ' and Sum_But1_Click is run, so a sum is computed for every entry and the last entry
            ' stays selected.
            Me.SelectionCombo1_SetItems()
            For i As Integer = 0 To Me.Selection_Combo1.Items.Count - 1
                Me.Selection_Combo1.SelectedIndex = i
                Call Sum_But1_Click(sender, e)
            Next
            ' MGrid_Enableds handles the enabled state for grid 1; grid 2 uses MGrid2_Enableds.
            MGrid_Enableds()
            SetToLabelSatir1()
        Catch ex As Exception
            ' Errors are logged the same way as in the cell-edit handler and are not rethrown.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' The MGrid2 counterpart of RefreshLoad_But1_Click, working on MyKabaMaliyet. It offers only
    ''' two modes: replace from Auto_KabaMaliyet, or append from Auto_KabaMaliyetKabaInsaatlar.
    ''' </summary>
    Private Sub RefreshLoad_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshLoad_But2.Click
        Try
            SetUndo_MGrid2()
            ' MGrid2ToMyKabaMaliyet copies the grid into MyKabaMaliyet before any append, so rows
            ' edited in the grid are carried into the extended array.
            Call MGrid2ToMyKabaMaliyet()
            ' The choice is read from SelBrm_But2. When it is True, defaults come from
            ' GetValueFromGenel2 rather than GetValueFromGenel.
            Dim ImleriAl As Boolean = IIf(Me.SelBrm_But2.SelectedIndex = 1, True, False)
            Select Case SelRel_But2.SelectedIndex
                Case 0
                    Dim x As DialogResult
                    x = MessageBox.Show("Bu işlem ekrandaki verilerin silnmesine neden olcaktır, devam etmek istiyormusunuz?", "Proje Maliyetleri Yükle", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If x = Windows.Forms.DialogResult.Yes Then
                        ' MyKabaMaliyet is replaced only on Yes. On No it stays as just copied
                        ' from the grid, and the sums below still run.
                        MyKabaMaliyet = MyProje.Auto_KabaMaliyet()
                        Call MyKabaMaliyetToMGrid2()
                    End If
                Case 1
                    Dim K() As DefMod.MaliyetSatiriType
                    K = MyProje.Auto_KabaMaliyetKabaInsaatlar()
                    Dim StartIndex = MyKabaMaliyet.Length
                    ' The upper-bound arithmetic is the same as in grid 1: the existing rows keep
                    ' indices 0 to StartIndex-1 and K fills the slots after them.
                    ReDim Preserve MyKabaMaliyet(MyKabaMaliyet.Length + K.Length - 1)
                    For i As Integer = 0 To K.Length - 1
                        If ImleriAl Then
                            Call GetValueFromGenel2(K(i).IsTanim, K(i).Birim, K(i).MalzemeBRM, K(i).IsciBRM, K(i).MalzemeFCT, K(i).IsciFCT, K(i).KDV, K(i).Kur1FCT, K(i).Kur2FCT)
                            K(i).KDVTutar = K(i).Auto_KDVTutar()
                            K(i).Kur1Top = K(i).Auto_Kur1Top() : K(i).Kur1TopKDV = K(i).Auto_Kur1TopKDV()
                            K(i).Kur2Top = K(i).Auto_Kur2Top() : K(i).Kur2TopKDV = K(i).Auto_Kur2TopKDV()
                        End If
                        MyKabaMaliyet(StartIndex + i) = K(i)
                    Next
                    ReDim Preserve Me.MyKabaMaliyet(MyKabaMaliyet.Length - 2)
                    Me.MyKabaMaliyetToMGrid2()
            End Select
            ' Every entry of Selection_Combo2 is selected in turn and summed with Sum_But2_Click,
            ' leaving the last entry selected.
            SelectionCombo2_SetItems()
            For i As Integer = 0 To Me.Selection_Combo2.Items.Count - 1
                Me.Selection_Combo2.SelectedIndex = i
                Call Sum_But2_Click(sender, e)
            Next
            MGrid2_Enableds()
            SetToLabelSatir2()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' The undo snapshot is taken before the confirmation, so an undo point is recorded even when
    ''' the user answers No. The combo and enabled states are refreshed whatever the answer is.
    ''' </summary>
    Private Sub DeleteAll_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteAll_But1.Click
        SetUndo_MGrid1()
        Dim x As DialogResult
        x = MessageBox.Show("Bu işlem ekrandaki verilerin silnmesine neden olcaktır, devam etmek istiyormusunuz?", "Proje Maliyetleri Hepsini Sil", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only a Yes answer calls ClearMGrid1. There is no Try block here, so an exception from it
        ' is not sent to AddtoAppDebugger.
        If x = Windows.Forms.DialogResult.Yes Then Call Me.ClearMGrid1()
        SelectionCombo1_SetItems()
        MGrid_Enableds()
    End Sub
    ''' <summary>
    ''' Grid 2 version of DeleteAll_But1_Click: the undo point is taken before the question,
    ''' ClearMGrid2 runs only on Yes, and the refreshes always run.
    ''' </summary>
    Private Sub DeleteAll_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteAll_But2.Click
        SetUndo_MGrid2()
        Dim x As DialogResult
        x = MessageBox.Show("Bu işlem ekrandaki verilerin silnmesine neden olcaktır, devam etmek istiyormusunuz?", "Proje Maliyetleri Hepsini Sil", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If x = Windows.Forms.DialogResult.Yes Then Call Me.ClearMGrid2()
        SelectionCombo2_SetItems()
        MGrid2_Enableds()
    End Sub
End Class
