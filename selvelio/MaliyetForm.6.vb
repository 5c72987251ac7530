' Handles the sort buttons for the cost form's two row grids. Each handler first asks a selection
' check whether the selected rows may be sorted, then saves an undo snapshot, copies the selected
' rows into an array of MaliyetSatiriType items, sorts that array with the comparer for the column
' chosen in a sorter box, and writes the items back into the same selected rows. Reading and
' writing both use the one index list from SelectedIndexesBottomUp, so each array slot stays tied
' to one row index for the whole operation and only row contents move. The AZ handlers use the
' plain comparers and the ZA handler uses the rev comparers; MGrid1 pairs with SelSorter, and
' MGrid2 pairs with SelSorter2 and its column names ending in 1. Any exception is caught and
' written to AddtoAppDebugger, and the user sees no message.
Option Explicit On

Imports System
Imports System.Windows.Forms

Imports selvelio.DefMod.MaliyetSatiriType
Imports selvelio.ProjeFunc

Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    '''<summary>
    ''' Sol taraftaki tablodaki satırları başlık bilgisi esas alınarak alfabetik olarak dizer
    ''' </summary>
    Private Sub SortAZ_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortAZ_But1.Click
        ' The whole handler runs in one Try block, so an exception while reading, sorting or
        ' writing ends the handler where it was raised, leaves any rows written so far in the
        ' grid, and sends the details to AddtoAppDebugger.
        Try
            ' CheckSel_Mgrid1 must pass before anything else happens. When it returns False, the
            ' user is told the sort would mix terms from different headings with the heading rows
            ' themselves and is pointed to choosing one heading with the form's selection box and
            ' its 'Seç' button. The handler then stops with the grid unchanged.
            If (CheckSel_Mgrid1() = False) Then
                MessageBox.Show("Bu dizme işlemi iki farklı başlık altındaki terimlerin ve başlık satırlarının kendisininde terim olarak dizilmesine yol açacaktır, maliyet tablosunun stabilitesinin bozulmaması için bu işlem program tarafından iptal edilmiştir." + vbCrLf + _
                                "Satır seçmek için maliyet formunda sol üstte bulunan 'çoktan seçmeli seçenek' ile tabloda olan başlıklardan birini seçip ve yanındaki 'Seç' butonunu kullanabilirsiniz", "Program Tarafından Dizme İşlemine Müdahele", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If

            ' The snapshot is taken before the SelectedRows.Count test and before the sorter text
            ' is matched, so a click with no rows selected, or with a sorter text that matches no
            ' column, still replaces the undo state even though no row changes.
            SetUndo_MGrid1()

            If (MGrid1.SelectedRows.Count <> 0) Then
                ' VB array bounds are upper indexes, so Count - 1 gives exactly one slot per
                ' selected row; three selected rows give slots 0 to 2.
                Dim LastIC_ItmArr_Sort(MGrid1.SelectedRows.Count - 1) As MaliyetSatiriType
                ' The row indexes are taken once here and reused by both the read loop and the
                ' write loop, so the two loops agree on which row belongs to which slot even
                ' though the write changes the rows' contents.
                Dim SelIdx_Sort() As Integer = SelectedIndexesBottomUp(MGrid1)
                Dim i_LastIC_ItmArr_Sort As Long

                For i_LastIC_ItmArr_Sort = 0 To LastIC_ItmArr_Sort.Length - 1 Step 1
                    ' Slot i is handed to AddFromMGrid1 together with row SelIdx_Sort(i). With
                    ' rows 2, 5 and 7 selected, SelIdx_Sort holds 7, 5, 2, so slot 0 pairs with
                    ' row 7, slot 1 with row 5 and slot 2 with row 2.
                    AddFromMGrid1(SelIdx_Sort(i_LastIC_ItmArr_Sort), LastIC_ItmArr_Sort(i_LastIC_ItmArr_Sort))
                Next i_LastIC_ItmArr_Sort

                'SORTING ACTIONS
                Select Case SelSorter.Text
                    ' Select Case compares SelSorter.Text with each column's HeaderText in turn,
                    ' reading it at the moment of the click, and the first equal one picks the
                    ' comparer. The text must therefore match the displayed header, not the column
                    ' Name passed to Columns. Only the array is sorted here; the grid is not
                    ' touched yet.
                    Case MGrid1.Columns("ID").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByID)
                    Case MGrid1.Columns("wID").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortBywID)
                    Case MGrid1.Columns("IsTanim").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsTanim)
                    Case MGrid1.Columns("Comment").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByComment)
                    Case MGrid1.Columns("Birim").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByBirim)
                    Case MGrid1.Columns("Miktar").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMiktar)
                    Case MGrid1.Columns("MalzemeBRM").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMalzemeBRM)
                    Case MGrid1.Columns("IsciBRM").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsciBRM)
                    Case MGrid1.Columns("MalzemeFCT").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMalzemeFCT)
                    Case MGrid1.Columns("IsciFCT").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsciFCT)
                    Case MGrid1.Columns("KDV").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKDV)
                    Case MGrid1.Columns("KDVTutar").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKDVTutar)
                    Case MGrid1.Columns("Kur1FCT").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1FCT)
                    Case MGrid1.Columns("Kur2FCT").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2FCT)
                    Case MGrid1.Columns("Kur1Top").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1Top)
                    Case MGrid1.Columns("Kur2Top").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2Top)
                    Case MGrid1.Columns("Kur1TopKDV").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1TopKDV)
                    Case MGrid1.Columns("Kur2TopKDV").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2TopKDV)
                    ' A sorter text that equals no header leaves the handler here: the undo
                    ' snapshot is already taken, but no row is written, AppWorking is not set and
                    ' MGrid_Enableds is not called.
                    Case Else
                        Exit Sub
                End Select

                ' AppWorking(True) and AppWorking(False) bracket only the write-back loop, which
                ' is the part that changes the grid.
                AppWorking(True)
                ' This loop uses the row indices from SelectedIndexesBottomUp, in descending
                ' order, so items land in rows from the bottom selected row up whatever order
                ' SelectedRows lists them in.
                For i_LastIC_ItmArr_Sort = 0 To LastIC_ItmArr_Sort.Length - 1 Step 1
                    ' Each sorted item goes back to the selected row at the same position in
                    ' descending row index order, so only the row contents are reordered while the
                    ' set of selected row indices stays fixed. The plain comparers sort descending,
                    ' so writing from the bottom row up leaves the rows ascending from top to
                    ' bottom. For example, if the selected rows are 4, 5, 6 holding IDs 30, 10, 20,
                    ' those rows end up holding 10, 20, 30.
                    SetTOMGrid1(SelIdx_Sort(i_LastIC_ItmArr_Sort), LastIC_ItmArr_Sort(i_LastIC_ItmArr_Sort))
                Next i_LastIC_ItmArr_Sort
                AppWorking(False)
            End If

            ' Reached after a completed sort and also when no rows were selected, but not after
            ' either early Exit Sub above.
            MGrid_Enableds() 'seçim iptal olduktan sonra eski renk yapılır.
        Catch ex As Exception
            ' Only Source, StackTrace and Message are logged. The exception is not rethrown, so
            ' the click ends quietly and any rows already rewritten stay as they are.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as SortAZ_But1_Click applied to MGrid2. CheckSel_Mgrid2, SetUndo_MGrid2,
    ''' AddFromMGrid2 and SetTOMGrid2 take the places of their grid 1 counterparts, and the text in
    ''' SelSorter2 is looked up among MGrid2's columns, whose names end in 1.
    ''' </summary>
    Private Sub SortAZ_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortAZ_But2.Click
        Try

            If (CheckSel_Mgrid2() = False) Then
                MessageBox.Show("Bu dizme işlemi iki farklı başlık altındaki terimlerin ve başlık satırlarının kendisininde terim olarak dizilmesine yol açacaktır, maliyet tablosunun stabilitesinin bozulmaması için bu işlem program tarafından iptal edilmiştir." + vbCrLf + _
                                "Satır seçmek için maliyet formunda sol üstte bulunan 'çoktan seçmeli seçenek' ile tabloda olan başlıklardan birini seçip ve yanındaki 'Seç' butonunu kullanabilirsiniz", "Program Tarafından Dizme İşlemine Müdahele", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If

            SetUndo_MGrid2()

            If (MGrid2.SelectedRows.Count <> 0) Then
                Dim LastIC_ItmArr_Sort(MGrid2.SelectedRows.Count - 1) As MaliyetSatiriType
                Dim SelIdx_Sort() As Integer = SelectedIndexesBottomUp(MGrid2)
                Dim i_LastIC_ItmArr_Sort As Long

                For i_LastIC_ItmArr_Sort = 0 To LastIC_ItmArr_Sort.Length - 1 Step 1
                    ' As in the grid 1 handler, slot i is read from row SelIdx_Sort(i) and later
                    ' written back to that same row.
                    AddFromMGrid2(SelIdx_Sort(i_LastIC_ItmArr_Sort), LastIC_ItmArr_Sort(i_LastIC_ItmArr_Sort))
                Next i_LastIC_ItmArr_Sort


                Select Case SelSorter2.Text
                    ' The same comparer classes serve both grids because both arrays hold
                    ' MaliyetSatiriType items; only the column names used to fetch the header
                    ' texts differ. For example, ID1 on MGrid2 selects SortByID just as ID does on
                    ' MGrid1.
                    Case MGrid2.Columns("ID1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByID)
                    Case MGrid2.Columns("wID1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortBywID)
                    Case MGrid2.Columns("IsTanim1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsTanim)
                    Case MGrid2.Columns("Comment1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByComment)
                    Case MGrid2.Columns("Birim1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByBirim)
                    Case MGrid2.Columns("Miktar1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMiktar)
                    Case MGrid2.Columns("MalzemeBRM1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMalzemeBRM)
                    Case MGrid2.Columns("IsciBRM1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsciBRM)
                    Case MGrid2.Columns("MalzemeFCT1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMalzemeFCT)
                    Case MGrid2.Columns("IsciFCT1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsciFCT)
                    Case MGrid2.Columns("KDV1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKDV)
                    Case MGrid2.Columns("KDVTutar1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKDVTutar)
                    Case MGrid2.Columns("Kur1FCT1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1FCT)
                    Case MGrid2.Columns("Kur2FCT1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2FCT)
                    Case MGrid2.Columns("Kur1Top1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1Top)
                    Case MGrid2.Columns("Kur2Top1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2Top)
                    Case MGrid2.Columns("Kur1TopKDV1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1TopKDV)
                    Case MGrid2.Columns("Kur2TopKDV1").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2TopKDV)
                    ' No matching header ends the handler after SetUndo_MGrid2 has already run,
                    ' with no row written and MGrid_Enableds not called.
                    Case Else
                        Exit Sub
                End Select

                AppWorking(True)
                ' Same bottom-up write as in SortAZ_But1_Click, so MGrid2 also ends with its
                ' selected rows ascending from top to bottom by the chosen column.
                For i_LastIC_ItmArr_Sort = 0 To LastIC_ItmArr_Sort.Length - 1 Step 1
                    SetTOMGrid2(SelIdx_Sort(i_LastIC_ItmArr_Sort), LastIC_ItmArr_Sort(i_LastIC_ItmArr_Sort))
                Next i_LastIC_ItmArr_Sort
                AppWorking(False)
            End If

            MGrid_Enableds() 'seçim iptal olduktan sonra eski renk yapılır.
        Catch ex As Exception
            ' Logging matches the grid 1 handler: nothing is shown to the user and nothing is
            ' rethrown.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Descending counterpart of SortAZ_But1_Click for MGrid1. The check, undo snapshot, read and
    ''' write steps are the same, and for each column the comparer is the rev form of the one the
    ''' ascending handler uses. Unlike the two ascending handlers, it does not call AppWorking
    ''' around the write-back.
    ''' </summary>
    Private Sub SortZA_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortZA_But1.Click
        Try
            ' Refused under the same condition and with the same message as the ascending sort of
            ' MGrid1.
            If (CheckSel_Mgrid1() = False) Then
                MessageBox.Show("Bu dizme işlemi iki farklı başlık altındaki terimlerin ve başlık satırlarının kendisininde terim olarak dizilmesine yol açacaktır, maliyet tablosunun stabilitesinin bozulmaması için bu işlem program tarafından iptal edilmiştir." + vbCrLf + _
                                "Satır seçmek için maliyet formunda sol üstte bulunan 'çoktan seçmeli seçenek' ile tabloda olan başlıklardan birini seçip ve yanındaki 'Seç' butonunu kullanabilirsiniz", "Program Tarafından Dizme İşlemine Müdahele", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If

            ' As in the ascending handlers, the undo state is saved after the heading check, so a
            ' refused descending sort leaves the undo state untouched.
            SetUndo_MGrid1()

            If (MGrid1.SelectedRows.Count <> 0) Then
                Dim LastIC_ItmArr_Sort(MGrid1.SelectedRows.Count - 1) As MaliyetSatiriType
                Dim SelIdx_Sort() As Integer = SelectedIndexesBottomUp(MGrid1)
                Dim i_LastIC_ItmArr_Sort As Long

                For i_LastIC_ItmArr_Sort = 0 To LastIC_ItmArr_Sort.Length - 1 Step 1
                    ' Slot i again pairs with row SelIdx_Sort(i), the same pairing the write loop
                    ' below relies on.
                    AddFromMGrid1(SelIdx_Sort(i_LastIC_ItmArr_Sort), LastIC_ItmArr_Sort(i_LastIC_ItmArr_Sort))
                Next i_LastIC_ItmArr_Sort

                'SORTING ACTIONS
                Select Case SelSorter.Text
                    ' The header-to-comparer table matches SortAZ_But1_Click with each comparer
                    ' swapped for its rev form, so both buttons sort by the same column for a
                    ' given SelSorter text. For example, the Kur1Top header picks SortByKur1Toprev
                    ' here and SortByKur1Top there.
                    Case MGrid1.Columns("ID").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIDrev)
                    Case MGrid1.Columns("wID").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortBywIDrev)
                    Case MGrid1.Columns("IsTanim").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsTanimrev)
                    Case MGrid1.Columns("Comment").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByCommentrev)
                    Case MGrid1.Columns("Birim").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByBirimrev)
                    Case MGrid1.Columns("Miktar").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMiktarrev)
                    Case MGrid1.Columns("MalzemeBRM").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMalzemeBRMrev)
                    Case MGrid1.Columns("IsciBRM").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsciBRMrev)
                    Case MGrid1.Columns("MalzemeFCT").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByMalzemeFCTrev)
                    Case MGrid1.Columns("IsciFCT").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByIsciFCTrev)
                    Case MGrid1.Columns("KDV").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKDVrev)
                    Case MGrid1.Columns("KDVTutar").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKDVTutarrev)
                    Case MGrid1.Columns("Kur1FCT").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1FCTrev)
                    Case MGrid1.Columns("Kur2FCT").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2FCTrev)
                    Case MGrid1.Columns("Kur1Top").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1Toprev)
                    Case MGrid1.Columns("Kur2Top").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2Toprev)
                    Case MGrid1.Columns("Kur1TopKDV").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur1TopKDVrev)
                    Case MGrid1.Columns("Kur2TopKDV").HeaderText
                        Array.Sort(LastIC_ItmArr_Sort, New SortByKur2TopKDVrev)
                    ' An unmatched sorter text exits with the undo snapshot already replaced and
                    ' the rows unchanged.
                    Case Else
                        Exit Sub
                End Select

                ' As in the ascending sort, sorted items are written from the bottom selected row
                ' up, so the rev comparers leave the rows descending from top to bottom.
                For i_LastIC_ItmArr_Sort = 0 To LastIC_ItmArr_Sort.Length - 1 Step 1
                    SetTOMGrid1(SelIdx_Sort(i_LastIC_ItmArr_Sort), LastIC_ItmArr_Sort(i_LastIC_ItmArr_Sort))
                Next i_LastIC_ItmArr_Sort
            End If

            ' Runs after the write-back, or directly when no rows were selected.
            MGrid_Enableds() 'seçim iptal olduktan sonra eski renk yapılır.
        Catch ex As Exception
            ' Same logging as the other two handlers; the failure is recorded only in
            ' AddtoAppDebugger.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With

        End Try
    End Sub
End Class
