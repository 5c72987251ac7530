' Works on two cost grids, MGrid1 and MGrid2, each split into groups that begin with a header row
' whose ID is negative and end before a row whose ID is -66. The group named in a combo box is
' found by scanning the rows for that pair, and is then either selected or, on MGrid2, summed into
' its header and closing rows. The fill buttons copy one selected cell up or down its column until
' they reach a group row, and call the grid's end-edit handler for each row they fill. Other
' handlers restyle the fonts of both grids, build the print column checklists from the grid
' headers once, and set the page settings before preview. Most handlers log exceptions through
' AddtoAppDebugger.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Management


Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals the group chosen in Selection_Combo2 on MGrid2. It finds the group's data rows, adds
    ''' up five amount columns across them and writes the same sums to the group's header row and to
    ''' the row that closes it. For example, a header at row 4 and the next -66 row at row 9 give
    ''' rows 5 to 8 summed, with the results written to rows 4 and 9.
    ''' </summary>
    Private Sub Sum_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sum_But2.Click
        Dim KDVTutar1, Kur1Top1, Kur2Top1, Kur1TopKDV1, Kur2TopKDV1 As Double
        Dim stSay1 As Integer
        Dim enSay1 As Integer
        Dim i As Integer
        Dim selctedText As Object
        Dim aR As DataGridViewRow
        Dim asMal, aeMal As DefMod.MaliyetSatiriType

        Try

            'Maliyet Formunda Kaba Maliyet ToplamlarıNI HESAPLAYAN TOPLAMA SUMMATİON BÖLÜMÜ...
            '=======================================================================================
            SetUndo_MGrid2()

            asMal = New DefMod.MaliyetSatiriType            'Maliyet Satırı Āda Grup Satırı veri tipi
            aeMal = New DefMod.MaliyetSatiriType            'Maliyet Satırı Āda Grup Satırı veri tipi
            ' -100 marks "not found". Row indexes are never negative, so it cannot clash with a
            ' real position.
            stSay1 = -100
            enSay1 = -100
            selctedText = Selection_Combo2.Text

            ' The first -66 row after a matching header ends the scan. A -66 row before any match
            ' is ignored because stSay1 is still -100. If two matching headers come before a -66
            ' row, the later one wins because stSay1 is overwritten.
            For Each aR In MGrid2.Rows
                If aR.Cells("ID1").Value < 0 And _
                   aR.Cells("IsTanim1").Value = selctedText Then
                    stSay1 = aR.Index + 1
                End If

                If aR.Cells("ID1").Value = -66 Then
                    If stSay1 <> -100 Then enSay1 = aR.Index - 1
                End If

                If stSay1 <> -100 And enSay1 <> -100 Then
                    Exit For
                End If
            Next

            ProjeFunc.AppWorking(True)      'PBar duréna kadar pasif yaptık.....

            ' When no -66 row follows the header, enSay1 stays -100, this loop does not run, the
            ' header row gets zero totals and the closing row write raises into the Catch block.
            ' When no header matches, stSay1 is also -100 and the first cell access raises into
            ' the Catch block.
            For i = stSay1 To enSay1

                'Application.DoEvents() koyduğumuzda, bu program gerçekten yaparak Execute ediliyor...
                'Hem Projenin Execute sırasını beklettiği halde, MODAL hale getirmek de bozuyor...
                '===========================================================================
                Application.DoEvents()

                ' i - stSay1 + 1 is the row's place in the group, so it never passes the group's
                ' row count, the maximum PBar1Move is given.
                PBar1Move(i - stSay1 + 1, 0, Math.Abs(enSay1 - stSay1) + 1)

                ' Cell values are converted implicitly because Option Strict is Off. A value that
                ' cannot become a Double raises into the Catch block before any total is written.
                KDVTutar1 = KDVTutar1 + MGrid2.Item("KDVTutar1", i).Value
                Kur1Top1 = Kur1Top1 + MGrid2.Item("Kur1Top1", i).Value
                Kur2Top1 = Kur2Top1 + MGrid2.Item("Kur2Top1", i).Value
                Kur1TopKDV1 = Kur1TopKDV1 + MGrid2.Item("Kur1TopKDV1", i).Value
                Kur2TopKDV1 = Kur2TopKDV1 + MGrid2.Item("Kur2TopKDV1", i).Value
            Next

            ' The header and closing rows are written once after the loop, so an empty group
            ' gets zero totals.
            MGrid2.Item("KDVTutar1", stSay1 - 1).Value = KDVTutar1
            ' stSay1 - 1 is the matched header row itself.
            MGrid2.Item("Kur1Top1", stSay1 - 1).Value = Kur1Top1
            MGrid2.Item("Kur2Top1", stSay1 - 1).Value = Kur2Top1
            MGrid2.Item("Kur1TopKDV1", stSay1 - 1).Value = Kur1TopKDV1
            MGrid2.Item("Kur2TopKDV1", stSay1 - 1).Value = Kur2TopKDV1

            ' enSay1 + 1 is the -66 row that stopped the scan, so the header and the closing row
            ' carry identical totals.
            MGrid2.Item("KDVTutar1", enSay1 + 1).Value = KDVTutar1
            MGrid2.Item("Kur1Top1", enSay1 + 1).Value = Kur1Top1
            MGrid2.Item("Kur2Top1", enSay1 + 1).Value = Kur2Top1
            MGrid2.Item("Kur1TopKDV1", enSay1 + 1).Value = Kur1TopKDV1
            MGrid2.Item("Kur2TopKDV1", enSay1 + 1).Value = Kur2TopKDV1

            ProjeFunc.AppWorking(False)      'PBar duréna kadar pasif yaptık.....


            ' The view moves only when the header is off screen, so a visible header leaves the
            ' scroll position unchanged.
            If MGrid2.Rows(stSay1 - 1).Displayed = False Then
                MGrid2.FirstDisplayedScrollingRowIndex = stSay1 - 1
            End If

            MGrid2_Enableds()

        Catch ex As Exception
            ' This repeats the AppWorking(False) call made after the loop, so the working state
            ' set before the loop is cleared even when summing fails.
            ProjeFunc.AppWorking(False)
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Selects the data rows of the group chosen in Selection_Combo1 on MGrid1. The group is found
    ''' by the same scan from header to next -66 row that the totals use, here on the ID and IsTanim
    ''' columns.
    ''' </summary>
    Private Sub Select_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Select_But1.Click
        Dim stSay As Long
        Dim enSay As Long
        Dim i As Long
        Dim selctedText As Object
        Dim aR As DataGridViewRow
        Dim asMal, aeMal As DefMod.MaliyetSatiriType

        Try
            asMal = New DefMod.MaliyetSatiriType            'Maliyet Satırı Āda Grup Satırı veri tipi
            aeMal = New DefMod.MaliyetSatiriType            'Maliyet Satırı Āda Grup Satırı veri tipi
            stSay = -100
            enSay = -100
            selctedText = Selection_Combo1.Text

            ' Every row is cleared first, so only the group is selected when the loop below
            ' finishes.
            For Each aR In MGrid1.Rows
                aR.Selected = False
            Next

            For Each aR In MGrid1.Rows
                If aR.Cells("ID").Value < 0 And _
                   aR.Cells("IsTanim").Value = selctedText Then
                    stSay = aR.Index + 1
                End If

                If aR.Cells("ID").Value = -66 Then
                    If stSay <> -100 Then enSay = aR.Index - 1
                End If

                If stSay <> -100 And enSay <> -100 Then
                    Exit For
                End If
            Next

            ' With no matching header, stSay stays -100 and Rows(-100) raises into the Catch block
            ' after the selection has already been cleared. With a header but no -66 row, enSay
            ' stays -100, the loop does not run and nothing is selected.
            For i = stSay To enSay
                MGrid1.Rows(i).Selected = True
                ' Each off-screen row is scrolled to the top in turn. For a group taller than the
                ' view, the scroll therefore ends near the group's last rows, not at its header.
                If MGrid1.Rows(i).Displayed = False Then
                    MGrid1.FirstDisplayedScrollingRowIndex = i
                End If
            Next

            MGrid_Enableds()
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
    ''' Does the same group selection as Select_But1_Click, on MGrid2 with Selection_Combo2 and the
    ''' ID1 and IsTanim1 columns.
    ''' </summary>
    Private Sub Select_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Select_But2.Click
        Dim stSay As Long
        Dim enSay As Long
        Dim i As Long
        Dim selctedText As Object
        Dim aR As DataGridViewRow
        Dim asMal, aeMal As DefMod.MaliyetSatiriType

        Try
            asMal = New DefMod.MaliyetSatiriType            'Maliyet Satırı Āda Grup Satırı veri tipi
            aeMal = New DefMod.MaliyetSatiriType            'Maliyet Satırı Āda Grup Satırı veri tipi
            stSay = -100
            enSay = -100
            selctedText = Selection_Combo2.Text

            For Each aR In MGrid2.Rows
                aR.Selected = False
            Next

            For Each aR In MGrid2.Rows
                If aR.Cells("ID1").Value < 0 And _
                   aR.Cells("IsTanim1").Value = selctedText Then
                    stSay = aR.Index + 1
                End If

                If aR.Cells("ID1").Value = -66 Then
                    If stSay <> -100 Then enSay = aR.Index - 1
                End If

                If stSay <> -100 And enSay <> -100 Then
                    Exit For
                End If
            Next

            For i = stSay To enSay
                MGrid2.Rows(i).Selected = True
                If MGrid2.Rows(i).Displayed = False Then
                    MGrid2.FirstDisplayedScrollingRowIndex = i
                End If
            Next

            MGrid2_Enableds()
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
    ''' Copies the value of the one selected cell upward into the same column of each row above it.
    ''' It stops at row 0 or just below a group row. For example, with the cell at row 7 and a group
    ''' row at 3, rows 6, 5 and 4 receive the value. With zero or several cells selected, nothing is
    ''' copied.
    ''' </summary>
    Private Sub FillUp_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FillUp_But1.Click
        Dim i As Integer
        Try
            SetUndo_MGrid1()

            'ilk önce seçilenlerin seçim nedir önemli değil kolon nosunu elle giriyoruz Text Başlığı önemsiz,
            'Fillup yapılacağı için sadece 1 adet kolon seçilecek

            If MGrid1.SelectedCells.Count = 1 Then
                ' i is still 0 from its declaration here, so this reads the row of the only
                ' selected cell.
                i = MGrid1.SelectedCells.Item(i).RowIndex

                ' The test looks at row i - 1 before moving onto it, so a group row, one whose ID
                ' is below 0 and above -700, is never overwritten. Rows with IDs of -700 or lower
                ' count as ordinary rows and do receive the value.
                Do Until i = 0
                    'Mevcudu grup satırı veya etüt satırı ise döngüyü Kritik olarak kır.
                    If MGrid1.Item("ID", i - 1).Value < 0 And MGrid1.Item("ID", i - 1).Value > -700 Then Exit Do

                    i = i - 1
                    ' Writing a cell value does not change the selection, so SelectedCells(0)
                    ' stays the source cell on every pass.
                    MGrid1.Item(MGrid1.SelectedCells(0).ColumnIndex, i).Value = MGrid1.SelectedCells(0).Value
                    ' The end-edit handler is called directly with the filled cell and its column
                    ' and row. Each filled row thus goes through the same handling as a value
                    ' typed by hand.
                    MGrid1_CellEndEdit(MGrid1.Item(MGrid1.SelectedCells(0).ColumnIndex, i), _
                        New System.Windows.Forms.DataGridViewCellEventArgs(MGrid1.Item(MGrid1.SelectedCells(0).ColumnIndex, i).ColumnIndex, i))

                Loop

            End If

            MGrid_Enableds()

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
    ''' Does the same upward fill as FillUp_But1_Click, on MGrid2, using the ID1 column to detect
    ''' group rows.
    ''' </summary>
    Private Sub FillUp_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FillUp_But2.Click
        Dim i As Integer
        Try
            SetUndo_MGrid2()

            'ilk önce seçilenlerin seçim nedir önemli değil kolon nosunu elle giriyoruz Text Başlığı önemsiz, Fillup yapılacağı için sadece 1 adet kolon seçilecek

            If MGrid2.SelectedCells.Count = 1 Then
                i = MGrid2.SelectedCells.Item(i).RowIndex

                Do Until i = 0
                    'Mevcudu grup satırı veya etüt satırı ise döngüyü Kritik olarak kır.
                    If MGrid2.Item("ID1", i - 1).Value < 0 And MGrid2.Item("ID1", i - 1).Value > -700 Then Exit Do

                    i = i - 1
                    MGrid2.Item(MGrid2.SelectedCells(0).ColumnIndex, i).Value = MGrid2.SelectedCells(0).Value
                    MGrid2_CellEndEdit(MGrid2.Item(MGrid2.SelectedCells(0).ColumnIndex, i), _
                        New System.Windows.Forms.DataGridViewCellEventArgs(MGrid2.Item(MGrid2.SelectedCells(0).ColumnIndex, i).ColumnIndex, i))

                Loop

            End If

            MGrid2_Enableds()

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
    ''' Copies the selected cell's value downward. It stops at the grid's last row or just above the
    ''' next group row. With the cell at row 4 and a group row at 8, rows 5, 6 and 7 are filled.
    ''' </summary>
    Private Sub FillDown_But1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FillDown_But1.Click
        Dim i As Integer
        Try
            SetUndo_MGrid1()

            'ilk önce seçilenlerin seçim nedir önemli değil kolon nosunu elle giriyoruz Text Başlığı önemsiz,
            'Filldown yapılacağı için sadece 1 adet kolon seçilecek

            If MGrid1.SelectedCells.Count = 1 Then
                i = MGrid1.SelectedCells.Item(i).RowIndex

                ' Rows.Count - 1 is the last row index, so the look-ahead at i + 1 never goes past
                ' the grid.
                Do Until i = MGrid1.Rows.Count - 1
                    'Mevcudu grup satırı veya etüt satırı ise döngüyü Kritik olarak kır.
                    If MGrid1.Item("ID", i + 1).Value < 0 And MGrid1.Item("ID", i + 1).Value > -700 Then Exit Do

                    i = i + 1
                    MGrid1.Item(MGrid1.SelectedCells(0).ColumnIndex, i).Value = MGrid1.SelectedCells(0).Value
                    MGrid1_CellEndEdit(MGrid1.Item(MGrid1.SelectedCells(0).ColumnIndex, i), _
                        New System.Windows.Forms.DataGridViewCellEventArgs(MGrid1.Item(MGrid1.SelectedCells(0).ColumnIndex, i).ColumnIndex, i))

                Loop

            End If

            MGrid_Enableds()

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
    ''' Does the same downward fill as FillDown_But1_Click, on MGrid2 with the ID1 column.
    ''' </summary>
    Private Sub FillDown_But2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FillDown_But2.Click
        Dim i As Integer
        Try
            SetUndo_MGrid2()

            'ilk önce seçilenlerin seçim nedir önemli değil kolon nosunu elle giriyoruz Text Başlığı önemsiz,
            'Filldown yapılacağı için sadece 1 adet kolon seçilecek

            If MGrid2.SelectedCells.Count = 1 Then
                i = MGrid2.SelectedCells.Item(i).RowIndex

                Do Until i = MGrid2.Rows.Count - 1
                    'Mevcudu grup satırı veya etüt satırı ise döngüyü Kritik olarak kır.
                    If MGrid2.Item("ID1", i + 1).Value < 0 And MGrid2.Item("ID1", i + 1).Value > -700 Then Exit Do

                    i = i + 1
                    MGrid2.Item(MGrid2.SelectedCells(0).ColumnIndex, i).Value = MGrid2.SelectedCells(0).Value
                    MGrid2_CellEndEdit(MGrid2.Item(MGrid2.SelectedCells(0).ColumnIndex, i), _
                        New System.Windows.Forms.DataGridViewCellEventArgs(MGrid2.Item(MGrid2.SelectedCells(0).ColumnIndex, i).ColumnIndex, i))

                Loop

            End If

            MGrid2_Enableds()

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
    ''' Both the Click and the SelectedIndexChanged events of each combo call the enable routine. It
    ''' runs when the list is opened and again once a choice is made.
    ''' </summary>
    Private Sub Selection_Combo1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Selection_Combo1.Click
        MGrid_Enableds()
    End Sub

    Private Sub Selection_Combo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Selection_Combo2.Click
        MGrid2_Enableds()
    End Sub

    Private Sub Selection_Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Selection_Combo1.SelectedIndexChanged
        MGrid_Enableds()
    End Sub

    Private Sub Selection_Combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Selection_Combo2.SelectedIndexChanged
        MGrid2_Enableds()
    End Sub

    ''' <summary>
    ''' Serves both font buttons and restyles both grids with the chosen font.
    ''' </summary>
    Private Sub FontBut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontBut1.Click, FontBut2.Click
        Dim i As Integer

        Try
            FontDialog1.Font = MDIMain.MalOddLine.Font

            ' The dialog result is not read. On Cancel the dialog keeps the font preset from
            ' MalOddLine, so the current font is applied again.
            FontDialog1.ShowDialog()

            MDIMain.MalOddLine.Font = FontDialog1.Font
            MDIMain.MalEvenLine.Font = FontDialog1.Font
            ' Header rows get a bold copy of the chosen font, while odd and even data rows share
            ' the plain font.
            MDIMain.MalHeadFont_Label.Font = New Font(FontDialog1.Font, FontStyle.Bold)

            ' The module-level font variables are refreshed from the labels, so they match what
            ' the loops below apply.
            MalHeadFont = MDIMain.MalHeadFont_Label.Font
            MalOddLineFont = MDIMain.MalOddLine.Font
            MalEvenLineFont = MDIMain.MalEvenLine.Font


            ProjeFunc.AppWorking(True)      'PBar duréna kadar pasif yaptık.....

            MGrid1EditMode(True)
            MGrid2EditMode(True)

            For i = 0 To MGrid1.Rows.Count - 1
                ' PBar1Move gets the row index against a maximum of Rows.Count - 1, so the bar
                ' reaches its end on the last row.
                PBar1Move(i, 0, MGrid1.Rows.Count - 1)
                ' Rows with an ID below 0 and above -700 are styled as headers. Other rows
                ' alternate by grid index, so header rows still count toward the odd or even style
                ' of the rows after them.
                If MGrid1.Rows(i).Cells("ID").Value < 0 And MGrid1.Rows(i).Cells("ID").Value > -700 Then
                    MGrid1.Rows(i).DefaultCellStyle.Font = MalHeadFont
                ElseIf i Mod 2 = 0 Then
                    MGrid1.Rows(i).DefaultCellStyle.Font = MalEvenLineFont
                Else
                    MGrid1.Rows(i).DefaultCellStyle.Font = MalOddLineFont
                End If
            Next i

            MGrid1.Refresh()

            For i = 0 To MGrid2.Rows.Count - 1
                PBar1Move(i, 0, MGrid2.Rows.Count - 1)
                If MGrid2.Rows(i).Cells("ID1").Value < 0 And MGrid2.Rows(i).Cells("ID1").Value > -700 Then
                    MGrid2.Rows(i).DefaultCellStyle.Font = MalHeadFont
                ElseIf i Mod 2 = 0 Then
                    MGrid2.Rows(i).DefaultCellStyle.Font = MalEvenLineFont
                Else
                    MGrid2.Rows(i).DefaultCellStyle.Font = MalOddLineFont
                End If
            Next i

            MGrid2.Refresh()

            MGrid1EditMode(False)
            MGrid2EditMode(False)

            ProjeFunc.AppWorking(False)      'PBar duréna kadar pasif yaptık.....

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
    ''' Returns True when Tex exactly matches the text of a checked item in IncePrintCols_Check.
    ''' String.Equals compares ordinally and is case-sensitive. When nothing matches, or when an
    ''' exception is logged, the function falls through and returns False, the Boolean default.
    ''' </summary>
    Private Function IsInIncePrintCols_Check(ByVal Tex As String) As Boolean
        Dim i As Integer
        Try
            For i = 0 To IncePrintCols_Check.CheckedItems.Count - 1
                If String.Equals(Tex, IncePrintCols_Check.CheckedItems(i).ToString) Then
                    Return True
                End If
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Function

    ''' <summary>
    ''' Performs the same match, against the checked items of KabaPrintCols_Check.
    ''' </summary>
    Private Function IsInKabaPrintCols_Check(ByVal Tex As String) As Boolean
        Dim i As Integer
        Try
            For i = 0 To KabaPrintCols_Check.CheckedItems.Count - 1
                If String.Equals(Tex, KabaPrintCols_Check.CheckedItems(i).ToString) Then
                    Return True
                End If
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Function

    ''' <summary>
    ''' Fills IncePrintCols_Check with MGrid1's column header texts in collection order, leaving out
    ''' the headers "ID" and "wID". The list is filled only while it is empty, so revisiting the tab
    ''' keeps earlier ticks and adds no duplicates.
    ''' </summary>
    Private Sub IncePrintColsCheck_Set()
        Dim aGridCol As DataGridViewColumn
        Try
            If IncePrintCols_Check.Items.Count = 0 Then
                For Each aGridCol In MGrid1.Columns
                    If aGridCol.HeaderText <> "ID" And aGridCol.HeaderText <> "wID" Then
                        IncePrintCols_Check.Items.Add(aGridCol.HeaderText)
                    End If
                Next
            End If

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
    ''' Works like IncePrintColsCheck_Set, taking the headers of MGrid2 for KabaPrintCols_Check.
    ''' </summary>
    Private Sub KabaPrintColsCheck_Set()
        Dim aGridCol As DataGridViewColumn
        Try
            If KabaPrintCols_Check.Items.Count = 0 Then
                For Each aGridCol In MGrid2.Columns
                    If aGridCol.HeaderText <> "ID" And aGridCol.HeaderText <> "wID" Then
                        KabaPrintCols_Check.Items.Add(aGridCol.HeaderText)
                    End If
                Next
            End If
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    Private Sub SetDefaultPageSetupTOPrintDocument1()
        Try
            ' Margins are in hundredths of an inch, so 100 leaves one inch on every side.
            With PrintDocument1.DefaultPageSettings
                .Color = True
                .Landscape = True
                .Margins.Left = 100
                .Margins.Right = 100
                .Margins.Top = 100
                .Margins.Bottom = 100
                ' PaperSize is in hundredths of an inch: 827 by 1169 is 8.27 by 11.69 inches, turned sideways by Landscape.
                .PaperSize = New System.Drawing.Printing.PaperSize("A4", 827, 1169)
            End With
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
    ''' Tabs 2 and 3 are the print tabs, and their column lists are built the first time each is
    ''' shown.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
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
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try

    End Sub

    Private Sub IncePrintPreview_But_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IncePrintPreview_But.Click
        Try
            ' These defaults are applied again on every click, so settings changed in an earlier
            ' page setup dialog are replaced before the dialog opens.
            SetDefaultPageSetupTOPrintDocument1()

            drIndex = 0     'Öncelikle bir önceki Yazdırmadaki index no yu Sıfırla...
            ' SayfaNo restarts at 1 together with drIndex, so each preview starts both counters
            ' afresh.
            SayfaNo = 1

            ' The page setup dialog edits PrintDocument1's settings after the defaults are in
            ' place, so the choices made there override them. Its result is not read, so the
            ' preview opens even after Cancel.
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()

            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

End Class
