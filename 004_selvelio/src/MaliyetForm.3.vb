' Keeps the two cost grids, MGrid1 and MGrid2, consistent after a cell edit. The edited column's
' name decides whether the cell is coerced to a Single and which derived row values are
' recomputed. Each recalculating branch follows the same path: normalize the cell, pass the row
' index and a MaliyetSatiriType to AddFromMGrid1 or AddFromMGrid2, refresh selected fields through
' the row's Auto_ methods, then hand the row to SetTOMGrid1 or SetTOMGrid2 for the same index.
' After each edit that does not throw, the grid's selection combo and enable routine run. Key
' presses refresh a row label, and the class also declares column fields for the second grid.
Imports System.Math
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the end of an edit in MGrid1. The branch is chosen by the name MGrid1ColNameByIndex
    ''' returns for the edited column index, not by the index itself. The row r and column c locate
    ''' the cell that is normalized before the row is recalculated.
    ''' </summary>
    Private Sub MGrid1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MGrid1.CellEndEdit
        Try
            Dim r As Integer = e.RowIndex
            Dim c As Integer = e.ColumnIndex
            Dim sName As String = MGrid1ColNameByIndex(e.ColumnIndex)

            ' Select Case in Visual Basic never falls through, so each Exit Select only ends its
            ' branch early. A column name that matches no Case skips straight to the refresh calls
            ' after End Select.
            Select Case sName
                ' ID, wID, IsTanim, Comment and Birim get no coercion and no recalculation, but
                ' the combo and enable refresh after End Select still runs for them.
                Case "ID"
                    Exit Select
                Case "wID"
                    Exit Select
                Case "IsTanim"
                    Exit Select
                Case "Comment"
                    Exit Select
                Case "Birim"
                    Exit Select
                Case "Miktar"
                    ' Any value IsNumeric rejects, for example empty text or "abc", is replaced by
                    ' 0. An accepted value such as "4" is stored back as the Single 4, so this
                    ' column always holds a number when the row is read next.
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    ' A fresh Rw is declared in each branch and passed with r to AddFromMGrid1.
                    ' The Auto_ results below are computed on it before SetTOMGrid1 receives it
                    ' for the same row.
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    ' Miktar, MalzemeBRM, IsciBRM, MalzemeFCT, IsciFCT, Kur1FCT and Kur2FCT all
                    ' run these four refreshes in this order. Kur1Top and Kur2Top are assigned
                    ' before Kur1TopKDV and Kur2TopKDV, so any later Auto_ call that reads the
                    ' first two sees the values just assigned.
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    ' The recomputed fields exist only on the local Rw until this call passes it
                    ' back for row r; omitting it would leave the grid showing the previous
                    ' totals.
                    SetTOMGrid1(r, Rw)
                    Exit Select
                Case "MalzemeBRM"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                Case "IsciBRM"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                Case "MalzemeFCT"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                Case "IsciFCT"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                ' KDV is the only column whose edit refreshes KDVTutar. That happens before the
                ' four totals, so any Auto_ total that reads KDVTutar uses the amount derived from
                ' the new KDV value rather than the old one.
                Case "KDV"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.KDVTutar = Rw.Auto_KDVTutar()
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                ' A hand-edited KDVTutar is kept as entered. KDV, Kur1Top and Kur2Top are left
                ' alone, and only the two KDV-inclusive totals are recomputed from the row.
                Case "KDVTutar"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                Case "Kur1FCT"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                Case "Kur2FCT"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                ' A hand-edited Kur1Top is kept as entered, and Kur2Top is not derived from it
                ' here. Only Kur1TopKDV and Kur2TopKDV are recomputed.
                Case "Kur1Top"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                Case "Kur2Top"
                    If Not IsNumeric(MGrid1.Item(c, r).Value) Then MGrid1.Item(c, r).Value = 0 Else MGrid1.Item(c, r).Value = CSng(MGrid1.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid1(r, Rw)
                    Exit Select
                ' The KDV-inclusive total columns are neither coerced to a number nor
                ' recalculated. The row just passes through AddFromMGrid1 and SetTOMGrid1 with no
                ' field changed by this handler.
                Case "Kur1TopKDV"
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    SetTOMGrid1(r, Rw)
                    Exit Select
                Case "Kur2TopKDV"
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid1(r, Rw)
                    SetTOMGrid1(r, Rw)
                    Exit Select
            End Select
            ' Reached for every column name, including the skipped text columns and names that
            ' match no Case. Only an exception thrown earlier in the Try block prevents these two
            ' refreshes.
            SelectionCombo1_SetItems()
            MGrid_Enableds()
        Catch exc As Exception
            ' Any exception from a branch or from the refresh calls is logged and not rethrown.
            ' Cell values already written before the failure stay in the grid, and the refresh
            ' calls are skipped if the failure came before them.
            AddtoAppDebugger("Exception Raised")
            ' Source, stack trace and message go out as three separate indented entries under the
            ' header line, in that order.
            With exc : AddtoAppDebugger("    Source:" & .Source) : AddtoAppDebugger("    StackTrace:" & .StackTrace) : AddtoAppDebugger("    Message:" & .Message) : End With
        End Try
    End Sub
    ''' <summary>
    ''' Same dispatch as MGrid1_CellEndEdit, applied to MGrid2. Every column name carries a trailing
    ''' 1, and AddFromMGrid2, SetTOMGrid2, SelectionCombo2_SetItems and MGrid2_Enableds take the
    ''' place of the first grid's routines. The two handlers repeat their rules case by case, so a
    ''' rule changed in one has no effect on the other grid.
    ''' </summary>
    Private Sub MGrid2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MGrid2.CellEndEdit
        Try
            Dim r As Integer = e.RowIndex
            Dim c As Integer = e.ColumnIndex
            ' The name comes from MGrid2ColNameByIndex, so the labels below must match the names
            ' that lookup returns for MGrid2, each ending in 1.
            Dim sName As String = MGrid2ColNameByIndex(e.ColumnIndex)

            Select Case sName
                ' ID1, wID1, IsTanim1, Comment1 and Birim1 are only skipped. The refresh calls
                ' after End Select still run for them.
                Case "ID1"
                    Exit Select
                Case "wID1"
                    Exit Select
                Case "IsTanim1"
                    Exit Select
                Case "Comment1"
                    Exit Select
                Case "Birim1"
                    Exit Select
                Case "Miktar1"
                    ' Same coercion as in the first grid: a non-numeric value becomes 0, and a
                    ' numeric one is stored back as a Single.
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    ' The row for index r is passed with Rw to AddFromMGrid2. SetTOMGrid2 later
                    ' receives the same Rw for the same index.
                    AddFromMGrid2(r, Rw)
                    ' Quantity and the BRM and FCT columns of the second grid refresh both Kur
                    ' totals before both KDV-inclusive totals, matching the order used for the
                    ' first grid.
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "MalzemeBRM1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "IsciBRM1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "MalzemeFCT1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "IsciFCT1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "KDV1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    ' KDVTutar is refreshed first here as well, so the totals computed after it
                    ' see the amount derived from the edited KDV1 value.
                    Rw.KDVTutar = Rw.Auto_KDVTutar()
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                ' Editing KDVTutar1 keeps the typed amount and recomputes only Kur1TopKDV and
                ' Kur2TopKDV. KDV, Kur1Top and Kur2Top stay as they were.
                Case "KDVTutar1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "Kur1FCT1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "Kur2FCT1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1Top = Rw.Auto_Kur1Top()
                    Rw.Kur2Top = Rw.Auto_Kur2Top()
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                ' A typed Kur1Top1 value is kept, and Kur2Top is not recalculated from it. Only
                ' the two KDV-inclusive totals follow the edit.
                Case "Kur1Top1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "Kur2Top1"
                    If Not IsNumeric(MGrid2.Item(c, r).Value) Then MGrid2.Item(c, r).Value = 0 Else MGrid2.Item(c, r).Value = CSng(MGrid2.Item(c, r).Value)
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    Rw.Kur1TopKDV = Rw.Auto_Kur1TopKDV()
                    Rw.Kur2TopKDV = Rw.Auto_Kur2TopKDV()
                    SetTOMGrid2(r, Rw)
                    Exit Select
                ' No numeric coercion and no Auto_ refresh for the KDV-inclusive columns of the
                ' second grid. The row is only passed through AddFromMGrid2 and SetTOMGrid2.
                Case "Kur1TopKDV1"
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    SetTOMGrid2(r, Rw)
                    Exit Select
                Case "Kur2TopKDV1"
                    Dim Rw As DefMod.MaliyetSatiriType
                    AddFromMGrid2(r, Rw)
                    SetTOMGrid2(r, Rw)
                    Exit Select
            End Select
            ' Runs for every column name of MGrid2 unless an exception was thrown earlier in the
            ' Try block.
            SelectionCombo2_SetItems()
            MGrid2_Enableds()
        Catch exc As Exception
            ' Errors are logged in the same four-entry form as for MGrid1 and are not rethrown.
            AddtoAppDebugger("Exception Raised")
            With exc : AddtoAppDebugger("    Source:" & .Source) : AddtoAppDebugger("    StackTrace:" & .StackTrace) : AddtoAppDebugger("    Message:" & .Message) : End With
        End Try
    End Sub

    ''' <summary>
    ''' Each key press in MGrid1 calls SetToLabelSatir1, whether or not the key changes the current
    ''' cell.
    ''' </summary>
    Private Sub MGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MGrid1.KeyDown
        SetToLabelSatir1()
    End Sub
    ''' <summary>
    ''' Each key press in MGrid2 calls SetToLabelSatir2, the second grid's counterpart of the MGrid1
    ''' handler.
    ''' </summary>
    Private Sub MGrid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MGrid2.KeyDown
        SetToLabelSatir2()
    End Sub

    ''' <summary>
    ''' Column objects of the second grid. Their names match Case labels in MGrid2_CellEndEdit, such
    ''' as "wID1" and "Kur1Top1". WithEvents allows methods of the class to handle their events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents wID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comment1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Miktar1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur1Top1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur2Top1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KDVTutar1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur1TopKDV1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur2TopKDV1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
