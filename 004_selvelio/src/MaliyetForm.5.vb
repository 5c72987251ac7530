' Sorts a block of selected rows in one of two cost grids, MGrid1 or MGrid2, by a column the user
' picks, and rewrites those rows in place. All three Click handlers follow the same path.
' CheckSel_Mgrid1 or CheckSel_Mgrid2 must accept the selection, then an undo snapshot is taken and
' the selected rows are copied into an array of MaliyetSatiriType. The array is sorted with a
' comparer chosen by matching the SelSorter or SelSorter2 text to a column header, then written
' back over the same row positions. The A-Z handler for MGrid2 uses the plain comparers and both
' Z-A handlers use the rev comparers, and exceptions go to AddtoAppDebugger instead of the user.
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form


#Region " Maliyet Tablosunu Sıralama "

    ''' <summary>
    ''' Sorts the selected MGrid2 rows with the plain comparers. The selection must pass
    ''' CheckSel_Mgrid2 first, and SetUndo_MGrid2 runs before any row is read so the whole sort can
    ''' be undone.
    ''' </summary>
    Private Sub SortAZ_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortAZ_But2.Click
        Try

            'Eğer ayrımcı sütün seçili ise uyarı ver ve işlemi sonlandır.
            If CheckSel_Mgrid2() = False Then
                ' The stop message is shown and the handler returns before SetUndo_MGrid2 is
                ' called, so a refused sort changes neither the grid nor the undo snapshot, and
                ' MGrid_Enableds is not reached.
                MessageBox.Show("Bu dizme işlemi iki farklı başlık altındaki terimlerin ve başlık satırlarının kendisininde terim olarak dizilmesine yol açacaktır, maliyet tablosunun stabilitesinin bozulmaması için bu işlem program tarafından iptal edilmiştir." + System.Environment.NewLine + "Satır seçmek için maliyet formunda sol üstte bulunan 'çoktan seçmeli seçenek' ile tabloda olan başlıklardan birini seçip ve yanındaki 'Seç' butonunu kullanabilirsiniz", "Program Tarafından Dizme İşlemine Müdahele", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

            SetUndo_MGrid2()

            ' With no selected rows nothing is read or written, but MGrid_Enableds still runs
            ' after this block.
            If MGrid2.SelectedRows.Count <> 0 Then

                Dim itr As Long

                'Sıralancak satırlar için bır dızı oluştur.
                Dim sline(0 To MGrid2.SelectedRows.Count - 1) As MaliyetSatiriType

                'Satır dizisini doldur.
                For itr = 0 To sline.Length - 1 Step 1
                    ' Entries are filled in the order SelectedRows gives them. The write-back
                    ' below places them by grid position, so this order does not matter.
                    AddFromMGrid2(MGrid2.SelectedRows(itr).Index, sline(itr))
                Next

                ' The comparer is chosen by comparing the sorter's text with each column's header
                ' text, not its column name, so changing a header changes which text selects it.
                ' Select Case takes the first Case that matches, so if two headers had the same
                ' text the earlier Case would win.
                Select Case SelSorter2.Text
                    Case MGrid2.Columns("ID1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByID())
                    Case MGrid2.Columns("wID1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortBywID())
                    Case MGrid2.Columns("IsTanim1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsTanim())
                    Case MGrid2.Columns("Comment1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByComment())
                    Case MGrid2.Columns("Birim1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByBirim())
                    Case MGrid2.Columns("Miktar1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMiktar())
                    Case MGrid2.Columns("MalzemeBRM1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMalzemeBRM())
                    Case MGrid2.Columns("IsciBRM1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsciBRM())
                    Case MGrid2.Columns("MalzemeFCT1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMalzemeFCT())
                    Case MGrid2.Columns("IsciFCT1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsciFCT())
                    Case MGrid2.Columns("KDV1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKDV())
                    Case MGrid2.Columns("KDVTutar1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKDVTutar())
                    Case MGrid2.Columns("Kur1FCT1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1FCT())
                    Case MGrid2.Columns("Kur2FCT1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2FCT())
                    Case MGrid2.Columns("Kur1Top1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1Top())
                    Case MGrid2.Columns("Kur2Top1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2Top())
                    Case MGrid2.Columns("Kur1TopKDV1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1TopKDV())
                    Case MGrid2.Columns("Kur2TopKDV1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2TopKDV())
                    Case Else
                        ' Sorter text that matches no header returns here: nothing is written back
                        ' and MGrid_Enableds is skipped, although SetUndo_MGrid2 has already run.
                        Exit Sub
                End Select

                ' In this handler AppWorking(True) and the AppWorking(False) after the loop
                ' surround only the write-back, not the reading or sorting.
                AppWorking(True)
                'Maliyet Tablosunu yenile.
                Dim i As Long
                ' Sorted items go back into the same rows they were read from: entry i lands on
                ' the i-th selected row counted from the bottom, so the descending comparers leave
                ' the rows ascending from top to bottom. Only the row contents move, so the block
                ' stays under its heading.
                Dim rowIdx(0 To sline.Length - 1) As Integer
                ' Row indexes are read again from SelectedRows, all before the first SetTOMGrid2
                ' call, so rowIdx holds the same set of positions the fill loop read from.
                For i = 0 To sline.Length - 1 Step 1
                    rowIdx(i) = MGrid2.SelectedRows(i).Index
                Next
                ' Example: selected indexes 7, 3, 5 become 3, 5, 7 after this sort and 7, 5, 3
                ' after the reverse, so sline(0) goes to row 7, sline(1) to row 5 and sline(2) to
                ' row 3.
                Array.Sort(rowIdx)
                Array.Reverse(rowIdx)
                ' rowIdx and sline have the same length, so each selected row gets exactly one
                ' entry. Rows outside the selection are never written; with rows 3, 5 and 7
                ' selected, rows 4 and 6 keep their contents.
                For i = 0 To sline.Length - 1 Step 1
                    SetTOMGrid2(rowIdx(i), sline(i))
                Next
                AppWorking(False)

            End If

            ' Called after a sort and after an empty selection alike, but not after either early
            ' Exit Sub.
            MGrid_Enableds()

        Catch ex As Exception

            ' An exception in any step is logged as its source, stack trace and message and is not
            ' rethrown. The user sees no error, and if the exception comes during the write-back
            ' loop, some selected rows may already hold their new contents.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With

        End Try

    End Sub

    ''' <summary>
    ''' Z-A sort for MGrid1. It keeps the same guard, snapshot, fill, sort and write-back order, but
    ''' uses SelSorter, the rev comparers and MGrid1's column names, which lack the 1 suffix.
    ''' </summary>
    Private Sub SortZA_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortZA_But1.Click
        Try

            'Eğer ayrımcı sütün seçili ise uyarı ver ve işlemi sonlandır.
            If CheckSel_Mgrid1() = False Then
                MessageBox.Show("Bu dizme işlemi iki farklı başlık altındaki terimlerin ve başlık satırlarının kendisininde terim olarak dizilmesine yol açacaktır, maliyet tablosunun stabilitesinin bozulmaması için bu işlem program tarafından iptal edilmiştir." + System.Environment.NewLine + "Satır seçmek için maliyet formunda sol üstte bulunan 'çoktan seçmeli seçenek' ile tabloda olan başlıklardan birini seçip ve yanındaki 'Seç' butonunu kullanabilirsiniz", "Program Tarafından Dizme İşlemine Müdahele", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

            ' The undo state is taken once the selection check has passed.
            SetUndo_MGrid1()

            ' An empty selection skips the sort but still reaches MGrid_Enableds.
            If MGrid1.SelectedRows.Count <> 0 Then

                Dim itr As Long

                'Sıralancak satırlar için bır dızı oluştur.
                Dim sline(0 To MGrid1.SelectedRows.Count - 1) As MaliyetSatiriType

                'Satır dizisini doldur.
                For itr = 0 To sline.Length - 1 Step 1
                    ' The fill order follows SelectedRows. The write-back places entries by sorted
                    ' row index, so this order does not affect the result.
                    AddFromMGrid1(MGrid1.SelectedRows(itr).Index, sline(itr))
                Next


                ' As with MGrid2, the match is on header text, and the first matching Case decides
                ' the comparer.
                Select Case SelSorter.Text

                    Case MGrid1.Columns("ID").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIDrev())
                    Case MGrid1.Columns("wID").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortBywIDrev())
                    Case MGrid1.Columns("IsTanim").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsTanimrev())
                    Case MGrid1.Columns("Comment").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByCommentrev())
                    Case MGrid1.Columns("Birim").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByBirimrev())
                    Case MGrid1.Columns("Miktar").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMiktarrev())
                    Case MGrid1.Columns("MalzemeBRM").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMalzemeBRMrev())
                    Case MGrid1.Columns("IsciBRM").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsciBRMrev())
                    Case MGrid1.Columns("MalzemeFCT").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMalzemeFCTrev())
                    Case MGrid1.Columns("IsciFCT").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsciFCTrev())
                    Case MGrid1.Columns("KDV").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKDVrev())
                    Case MGrid1.Columns("KDVTutar").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKDVTutarrev())
                    Case MGrid1.Columns("Kur1FCT").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1FCTrev())
                    Case MGrid1.Columns("Kur2FCT").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2FCTrev())
                    Case MGrid1.Columns("Kur1Top").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1Toprev())
                    Case MGrid1.Columns("Kur2Top").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2Toprev())
                    Case MGrid1.Columns("Kur1TopKDV").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1TopKDVrev())
                    Case MGrid1.Columns("Kur2TopKDV").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2TopKDVrev())
                    Case Else
                        ' No match returns before any write-back and skips MGrid_Enableds, after
                        ' SetUndo_MGrid1 has already run.
                        Exit Sub
                End Select

                'Maliyet Tablosunu yenile.
                Dim i As Long
                ' Same write-back rule as MGrid2: entry i goes to the i-th selected row from
                ' the bottom, the same rows the reading loop used, so the ascending rev comparers
                ' leave the rows descending from top to bottom.
                Dim rowIdx(0 To sline.Length - 1) As Integer
                ' For a selection of rows 10 to 12, rowIdx ends as 12, 11, 10, so sline(0) lands
                ' on row 12 and sline(2) on row 10.
                For i = 0 To sline.Length - 1 Step 1
                    rowIdx(i) = MGrid1.SelectedRows(i).Index
                Next
                Array.Sort(rowIdx)
                Array.Reverse(rowIdx)
                For i = 0 To sline.Length - 1 Step 1
                    ' No AppWorking calls surround this loop, unlike the MGrid2 A-Z handler.
                    SetTOMGrid1(rowIdx(i), sline(i))
                Next

            End If

            ' Reached after a sort or an empty selection, not after either early return.
            MGrid_Enableds()

        Catch ex As Exception

            ' The same logging as the other handlers: the exception stops here, and rows written
            ' before it keep their new contents.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With

        End Try

    End Sub

    ''' <summary>
    ''' Z-A sort for MGrid2. It works like SortAZ_But2_Click, but uses the rev comparers, has no
    ''' AppWorking calls, and calls MGrid2_Enableds instead of MGrid_Enableds at the end.
    ''' </summary>
    Private Sub SortZA_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortZA_But2.Click
        Try

            'Eğer ayrımcı sütün seçili ise uyarı ver ve işlemi sonlandır.
            If CheckSel_Mgrid2() = False Then
                MessageBox.Show("Bu dizme işlemi iki farklı başlık altındaki terimlerin ve başlık satırlarının kendisininde terim olarak dizilmesine yol açacaktır, maliyet tablosunun stabilitesinin bozulmaması için bu işlem program tarafından iptal edilmiştir." + System.Environment.NewLine + "Satır seçmek için maliyet formunda sol üstte bulunan 'çoktan seçmeli seçenek' ile tabloda olan başlıklardan birini seçip ve yanındaki 'Seç' butonunu kullanabilirsiniz", "Program Tarafından Dizme İşlemine Müdahele", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

            ' The undo state is taken after the check, as in the MGrid1 Z-A handler.
            SetUndo_MGrid2()

            ' An empty selection skips straight to MGrid2_Enableds.
            If MGrid2.SelectedRows.Count <> 0 Then

                Dim itr As Long

                'Sıralancak satırlar için bır dızı oluştur.
                Dim sline(0 To MGrid2.SelectedRows.Count - 1) As MaliyetSatiriType

                'Satır dizisini doldur.
                For itr = 0 To sline.Length - 1 Step 1
                    ' Each entry is filled from the grid position of the selected row, so
                    ' duplicate values in the sort column are still carried as separate rows.
                    AddFromMGrid2(MGrid2.SelectedRows(itr).Index, sline(itr))
                Next

                ' The Cases match SortAZ_But2_Click one for one, with each plain comparer swapped
                ' for its rev counterpart.
                Select Case SelSorter2.Text

                    Case MGrid2.Columns("ID1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIDrev())
                    Case MGrid2.Columns("wID1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortBywIDrev())
                    Case MGrid2.Columns("IsTanim1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsTanimrev())
                    Case MGrid2.Columns("Comment1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByCommentrev())
                    Case MGrid2.Columns("Birim1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByBirimrev())
                    Case MGrid2.Columns("Miktar1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMiktarrev())
                    Case MGrid2.Columns("MalzemeBRM1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMalzemeBRMrev())
                    Case MGrid2.Columns("IsciBRM1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsciBRMrev())
                    Case MGrid2.Columns("MalzemeFCT1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByMalzemeFCTrev())
                    Case MGrid2.Columns("IsciFCT1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByIsciFCTrev())
                    Case MGrid2.Columns("KDV1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKDVrev())
                    Case MGrid2.Columns("KDVTutar1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKDVTutarrev())
                    Case MGrid2.Columns("Kur1FCT1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1FCTrev())
                    Case MGrid2.Columns("Kur2FCT1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2FCTrev())
                    Case MGrid2.Columns("Kur1Top1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1Toprev())
                    Case MGrid2.Columns("Kur2Top1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2Toprev())
                    Case MGrid2.Columns("Kur1TopKDV1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur1TopKDVrev())
                    Case MGrid2.Columns("Kur2TopKDV1").HeaderText
                        Array.Sort(sline, New MaliyetSatiriType.SortByKur2TopKDVrev())
                    Case Else
                        ' Returns with nothing written back and MGrid2_Enableds not called. The
                        ' undo snapshot has already been taken.
                        Exit Sub
                End Select

                'Maliyet Tablosunu yenile.
                Dim i As Long
                ' Rows are rewritten in place over the same selected positions they were read
                ' from, starting from the bottom selected row.
                Dim rowIdx(0 To sline.Length - 1) As Integer
                ' All positions are collected before the first SetTOMGrid2 call, so writing rows
                ' cannot change which positions the loop below uses.
                For i = 0 To sline.Length - 1 Step 1
                    rowIdx(i) = MGrid2.SelectedRows(i).Index
                Next
                Array.Sort(rowIdx)
                Array.Reverse(rowIdx)
                ' Writing starts at the largest selected index. The first entry of the sorted
                ' array therefore ends up lowest in the grid, and the last entry ends up on the
                ' topmost selected row.
                For i = 0 To sline.Length - 1 Step 1
                    SetTOMGrid2(rowIdx(i), sline(i))
                Next

            End If

            ' This handler calls MGrid2_Enableds, while the other two handlers call
            ' MGrid_Enableds.
            MGrid2_Enableds()

        Catch ex As Exception

            ' Logged and not rethrown, as in the other handlers. A failure partway through the
            ' write-back leaves earlier rows rewritten.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With

        End Try

    End Sub

#End Region

End Class
