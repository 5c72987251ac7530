' Handles the toolbar buttons for two cost grids: MGrid1, backed by the MyInceMaliyet array, and
' MGrid2, backed by MyKabaMaliyet. A load either replaces the array with MyProje's full cost rows
' or appends one chosen group of generated rows. It can optionally refresh each appended row's
' prices and derived totals, then repaints the grid, rebuilds the selection combo and reruns the
' sum handler for every combo entry. Every handler stores an undo snapshot before it changes data,
' and each load first copies the grid into its array so appended rows follow the user's current
' edits. Sorting reorders only the selected MGrid1 rows and writes them back into the same row
' positions.
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

#Region "  MGrid1 Toolbar  "
#Region "     Load     "
    ''' <summary>
    ''' Fills MGrid1 from the project according to SelRel_But1. Index 0 replaces everything after a
    ''' confirmation, and indexes 1 to 4 append blocks, flats, floors or rooms to the rows already
    ''' shown. Totals are then recomputed per combo entry.
    ''' </summary>
    Private Sub RefreshLoad_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshLoad_But1.Click
        Try
            'Undoya Kayıt
            Call SetUndo_MGrid1()
            'Geçici değişkenlere kayıt
            MGrid1ToMyInceMaliyet()
            ' SelBrm_But1 index 1 means appended rows take their prices from GetValueFromGenel
            ' instead of keeping the values the project generated.
            Dim bbrm As Boolean = IIf(SelBrm_But1.SelectedIndex = 1, True, False)
            Dim i2 As Integer
            ' An index outside 0 to 4 loads nothing, but the combo rebuild, sums and enabling
            ' below still run.
            Select Case SelRel_But1.SelectedIndex
                Case 0
                    Dim msgboxresult As New DialogResult
                    msgboxresult = MessageBox.Show("Bu işlem ekrandaki verilerin silnmesine neden olcaktır, devam etmek istiyormusunuz?", "Proje Maliyetleri Yükle", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If msgboxresult = DialogResult.Yes Then
                        ' Only the replace case asks for confirmation, because it discards the
                        ' rows just copied out of the grid; the append cases add rows without
                        ' asking.
                        MyInceMaliyet = MyProje.Auto_InceMaliyet
                        Call MyInceMaliyetToMGrid1()
                    End If
                Case 1
                    ' Cases 1 to 4 differ only in which MyProje row set they append; the steps
                    ' below are repeated in each.
                    Dim geciciMaliyet() As MaliyetSatiriType = MyProje.Auto_InceMaliyetBloklar
                    ' i1 is the old length, so the first new row goes at index i1, right after the
                    ' existing rows.
                    Dim i1 = MyInceMaliyet.Length
                    ' ReDim takes an upper bound, so this grows the array to old length plus new
                    ' rows: 5 existing and 3 new gives bound 7 and length 8.
                    ReDim Preserve MyInceMaliyet(MyInceMaliyet.Length + geciciMaliyet.Length - 1)
                    For i2 = 0 To geciciMaliyet.Length - 1
                        If bbrm Then
                            ' Here the row's own fields are handed to GetValueFromGenel, and only
                            ' then are the VAT amount and both currency totals recomputed from the
                            ' Auto_ values. This keeps the totals consistent with whatever prices
                            ' the row holds after that call.
                            With geciciMaliyet(i2)
                                GetValueFromGenel(.IsTanim, .Birim, .MalzemeBRM, .IsciBRM, .MalzemeFCT, .IsciFCT, .KDV, .Kur1FCT, .Kur2FCT)
                                .KDVTutar = .Auto_KDVTutar
                                .Kur1Top = .Auto_Kur1Top
                                .Kur1TopKDV = .Auto_Kur1TopKDV
                                .Kur2Top = .Auto_Kur2Top
                                .Kur2TopKDV = .Auto_Kur2TopKDV
                            End With
                        End If
                        ' Without bbrm the row is copied exactly as the project produced it.
                        MyInceMaliyet(i1 + i2) = geciciMaliyet(i2)
                    Next
                    ' The array is then shrunk by one element. In the 5 plus 3 example, length 8
                    ' becomes 7, so it ends at the second appended row.
                    ReDim Preserve MyInceMaliyet(MyInceMaliyet.Length - 2)
                    Call MyInceMaliyetToMGrid1()
                Case 2
                    ' Same append-and-trim steps as case 1, using the flat rows.
                    Dim geciciMaliyet() As MaliyetSatiriType = MyProje.Auto_InceMaliyetDaireler
                    Dim i1 = MyInceMaliyet.Length
                    ReDim Preserve MyInceMaliyet(MyInceMaliyet.Length + geciciMaliyet.Length - 1)
                    For i2 = 0 To geciciMaliyet.Length - 1
                        If bbrm Then
                            With geciciMaliyet(i2)
                                GetValueFromGenel(.IsTanim, .Birim, .MalzemeBRM, .IsciBRM, .MalzemeFCT, .IsciFCT, .KDV, .Kur1FCT, .Kur2FCT)
                                .KDVTutar = .Auto_KDVTutar
                                .Kur1Top = .Auto_Kur1Top
                                .Kur1TopKDV = .Auto_Kur1TopKDV
                                .Kur2Top = .Auto_Kur2Top
                                .Kur2TopKDV = .Auto_Kur2TopKDV
                            End With
                        End If
                        MyInceMaliyet(i1 + i2) = geciciMaliyet(i2)
                    Next
                    ReDim Preserve MyInceMaliyet(MyInceMaliyet.Length - 2)
                    Call MyInceMaliyetToMGrid1()
                Case 3
                    ' Same append-and-trim steps as case 1, using the floor rows.
                    Dim geciciMaliyet() As MaliyetSatiriType = MyProje.Auto_InceMaliyetKatlar
                    Dim i1 = MyInceMaliyet.Length
                    ReDim Preserve MyInceMaliyet(MyInceMaliyet.Length + geciciMaliyet.Length - 1)
                    For i2 = 0 To geciciMaliyet.Length - 1
                        If bbrm Then
                            With geciciMaliyet(i2)
                                GetValueFromGenel(.IsTanim, .Birim, .MalzemeBRM, .IsciBRM, .MalzemeFCT, .IsciFCT, .KDV, .Kur1FCT, .Kur2FCT)
                                .KDVTutar = .Auto_KDVTutar
                                .Kur1Top = .Auto_Kur1Top
                                .Kur1TopKDV = .Auto_Kur1TopKDV
                                .Kur2Top = .Auto_Kur2Top
                                .Kur2TopKDV = .Auto_Kur2TopKDV
                            End With
                        End If
                        MyInceMaliyet(i1 + i2) = geciciMaliyet(i2)
                    Next
                    ReDim Preserve MyInceMaliyet(MyInceMaliyet.Length - 2)
                    Call MyInceMaliyetToMGrid1()
                Case 4
                    ' Same append-and-trim steps as case 1, using the room rows.
                    Dim geciciMaliyet() As MaliyetSatiriType = MyProje.Auto_InceMaliyetOdalar
                    Dim i1 = MyInceMaliyet.Length
                    ReDim Preserve MyInceMaliyet(MyInceMaliyet.Length + geciciMaliyet.Length - 1)
                    For i2 = 0 To geciciMaliyet.Length - 1
                        If bbrm Then
                            With geciciMaliyet(i2)
                                GetValueFromGenel(.IsTanim, .Birim, .MalzemeBRM, .IsciBRM, .MalzemeFCT, .IsciFCT, .KDV, .Kur1FCT, .Kur2FCT)
                                .KDVTutar = .Auto_KDVTutar
                                .Kur1Top = .Auto_Kur1Top
                                .Kur1TopKDV = .Auto_Kur1TopKDV
                                .Kur2Top = .Auto_Kur2Top
                                .Kur2TopKDV = .Auto_Kur2TopKDV
                            End With
                        End If
                        MyInceMaliyet(i1 + i2) = geciciMaliyet(i2)
                    Next
                    ReDim Preserve MyInceMaliyet(MyInceMaliyet.Length - 2)
                    Call MyInceMaliyetToMGrid1()
            End Select
            ' The combo is rebuilt from the new grid contents before it is iterated, so the sum
            ' loop sees the current entries.
            SelectionCombo1_SetItems()
            ' Each entry is selected in turn and the sum handler runs with it, so totals are
            ' refreshed for every entry, not only the one left selected. The loop ends with the
            ' last entry selected.
            For i2 = 0 To Selection_Combo1.Items.Count - 1
                Selection_Combo1.SelectedIndex = i2
                Call Sum_But1_Click(sender, e)
            Next
            Call MGrid_Enableds()
            Call SetToLabelSatir1()
        Catch ex As Exception
            ' Exceptions are logged and swallowed, so the form stays open. Any grid or array
            ' changes made before the failure, and the undo snapshot, remain in place.
            Call AddtoAppDebugger("Exception Raised")
            With ex
                Call AddtoAppDebugger("    Source:" + .Source)
                Call AddtoAppDebugger("    StackTrace:" + .StackTrace)
                Call AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as RefreshLoad_But1_Click, for MGrid2 and MyKabaMaliyet. Only two options exist:
    ''' replace with the project's rough costs, or append its rough-construction rows.
    ''' </summary>
    Private Sub RefreshLoad_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshLoad_But2.Click
        Try
            'Undoya Kayıt
            Call SetUndo_MGrid2()
            'Geçici değişkenlere kayıt
            MGrid2ToMyKabaMaliyet()
            ' Index 1 makes appended rows take prices from GetValueFromGenel2, the MGrid2
            ' counterpart of the lookup used for MGrid1.
            Dim bbrm As Boolean = IIf(SelBrm_But2.SelectedIndex = 1, True, False)
            Dim i2 As Integer
            Select Case SelRel_But2.SelectedIndex
                Case 0
                    Dim msgboxresult As New DialogResult
                    msgboxresult = MessageBox.Show("Bu işlem ekrandaki verilerin silnmesine neden olcaktır, devam etmek istiyormusunuz?", "Proje Maliyetleri Yükle", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If msgboxresult = DialogResult.Yes Then
                        MyKabaMaliyet = MyProje.Auto_KabaMaliyet
                        Call MyKabaMaliyetToMGrid2()
                    End If
                Case 1
                    Dim geciciMaliyet() As MaliyetSatiriType = MyProje.Auto_KabaMaliyetKabaInsaatlar
                    Dim i1 = MyKabaMaliyet.Length
                    ' Grows and fills the array in the same way as the MGrid1 append, starting at
                    ' index i1.
                    ReDim Preserve MyKabaMaliyet(MyKabaMaliyet.Length + geciciMaliyet.Length - 1)
                    For i2 = 0 To geciciMaliyet.Length - 1
                        If bbrm Then
                            With geciciMaliyet(i2)
                                GetValueFromGenel2(.IsTanim, .Birim, .MalzemeBRM, .IsciBRM, .MalzemeFCT, .IsciFCT, .KDV, .Kur1FCT, .Kur2FCT)
                                .KDVTutar = .Auto_KDVTutar
                                .Kur1Top = .Auto_Kur1Top
                                .Kur1TopKDV = .Auto_Kur1TopKDV
                                .Kur2Top = .Auto_Kur2Top
                                .Kur2TopKDV = .Auto_Kur2TopKDV
                            End With
                        End If
                        MyKabaMaliyet(i1 + i2) = geciciMaliyet(i2)
                    Next
                    ' Trims one element as in the MGrid1 append, so the last appended row is not
                    ' kept.
                    ReDim Preserve MyKabaMaliyet(MyKabaMaliyet.Length - 2)
                    Call MyKabaMaliyetToMGrid2()
            End Select
            ' The rebuilt MGrid2 combo drives the per-entry sum loop below.
            SelectionCombo2_SetItems()
            For i2 = 0 To Selection_Combo2.Items.Count - 1
                Selection_Combo2.SelectedIndex = i2
                Call Sum_But2_Click(sender, e)
            Next
            Call MGrid2_Enableds()
            Call SetToLabelSatir2()
        Catch ex As Exception
            Call AddtoAppDebugger("Exception Raised")
            With ex
                Call AddtoAppDebugger("    Source:" + .Source)
                Call AddtoAppDebugger("    StackTrace:" + .StackTrace)
                Call AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub
#End Region
#Region "     Delete All    "
    ''' <summary>
    ''' The undo snapshot is taken before the question, so an undo entry exists even when the user
    ''' answers No.
    ''' </summary>
    Private Sub DeleteAll_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAll_But1.Click
        'Undoya Kayıt
        Call SetUndo_MGrid1()
        'Bununla ilgili soruları sor
        Dim msgboxresult As New DialogResult
        msgboxresult = MessageBox.Show("Bu işlem ekrandaki verilerin silnmesine neden olcaktır, devam etmek istiyormusunuz?", "Proje Maliyetleri Hepsini Sil", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only a Yes clears the grid; the combo refresh and control enabling below run either way.
        If msgboxresult = DialogResult.Yes Then Call ClearMGrid1()
        SelectionCombo1_SetItems()
        Call MGrid_Enableds()
    End Sub

    ''' <summary>
    ''' MGrid2 counterpart of DeleteAll_But1_Click, with the same order of undo, confirmation and
    ''' refresh.
    ''' </summary>
    Private Sub DeleteAll_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAll_But2.Click
        'Undoya Kayıt
        Call SetUndo_MGrid2()
        'Bununla ilgili soruları sor
        Dim msgboxresult As New DialogResult
        msgboxresult = MessageBox.Show("Bu işlem ekrandaki verilerin silnmesine neden olcaktır, devam etmek istiyormusunuz?", "Proje Maliyetleri Hepsini Sil", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msgboxresult = DialogResult.Yes Then Call ClearMGrid2()
        SelectionCombo2_SetItems()
        Call MGrid2_Enableds()
    End Sub
#End Region
#Region "     Sort AZ    "
    ''' <summary>
    ''' Sorts only the selected MGrid1 rows by the column whose header text matches SelSorter,
    ''' leaving unselected rows where they are.
    ''' </summary>
    Private Sub SortAZ_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortAZ_But1.Click
        Try
            Dim i3 As Long
            ' When CheckSel_Mgrid1 rejects the selection, the handler stops after the message and
            ' before any undo snapshot is taken.
            If Not CheckSel_Mgrid1() Then
                Dim msgboxresult As New DialogResult
                msgboxresult = MessageBox.Show("Bu dizme işlemi iki farklı başlık altındaki terimlerin ve başlık satırlarının kendisininde terim olarak dizilmesine yol açacaktır, maliyet tablosunun stabilitesinin bozulmaması için bu işlem program tarafından iptal edilmiştir." + vbCrLf + "Satır seçmek için maliyet formunda sol üstte bulunan 'çoktan seçmeli seçenek' ile tabloda olan başlıklardan birini seçip ve yanındaki 'Seç' butonunu kullanabilirsiniz", "Program Tarafından Dizme İşlemine Müdahele", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            'UndoRedo
            Call SetUndo_MGrid1()
            ' With nothing selected, nothing is sorted and only the control enabling runs.
            If MGrid1.SelectedRows.Count <> 0 Then
                'Ilk Dizi Doldurulması
                Dim FirstMGrid(MGrid1.SelectedRows.Count - 1) As MaliyetSatiriType
                Dim SelIdx(MGrid1.SelectedRows.Count - 1) As Integer
                For i3 = 0 To SelIdx.Length - 1
                    ' SelectedRows follows the order of selection, not row order, so the indices
                    ' are collected first and ordered below.
                    SelIdx(i3) = MGrid1.SelectedRows(i3).Index
                Next
                ' After sorting and reversing, SelIdx is in descending order. Selecting rows 7, 2
                ' and 5 gives 7, 5, 2, so FirstMGrid(0) holds row 7 and FirstMGrid(2) holds row 2.
                Array.Sort(SelIdx)
                Array.Reverse(SelIdx)
                For i3 = 0 To FirstMGrid.Length - 1
                    ' Rows are read and written back through the same row indices. The sorted
                    ' rows fill exactly the selected positions, from the bottom selected row up, so
                    ' the descending comparers leave the rows ascending from top to bottom.
                    Call AddFromMGrid1(SelIdx(i3), FirstMGrid(i3))
                Next
                'Dizme Düzeni (Comperer)
                Select Case SelSorter.Text
                    ' The Case values are header texts read at run time, so renaming a column
                    ' header changes which SelSorter text selects it. If two headers share a text,
                    ' the first matching Case wins.
                    Case MGrid1.Columns("ID").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByID)
                    Case MGrid1.Columns("wID").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortBywID)
                    Case MGrid1.Columns("IsTanim").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByIsTanim)
                    Case MGrid1.Columns("Comment").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByComment)
                    Case MGrid1.Columns("Birim").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByBirim)
                    Case MGrid1.Columns("Miktar").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByMiktar)
                    Case MGrid1.Columns("MalzemeBRM").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByMalzemeBRM)
                    Case MGrid1.Columns("IsciBRM").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByIsciBRM)
                    Case MGrid1.Columns("MalzemeFCT").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByMalzemeFCT)
                    Case MGrid1.Columns("IsciFCT").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByIsciFCT)
                    Case MGrid1.Columns("KDV").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByKDV)
                    Case MGrid1.Columns("KDVTutar").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByKDVTutar)
                    Case MGrid1.Columns("Kur1FCT").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByKur1FCT)
                    Case MGrid1.Columns("Kur2FCT").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByKur2FCT)
                    Case MGrid1.Columns("Kur1Top").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByKur1Top)
                    Case MGrid1.Columns("Kur2Top").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByKur2Top)
                    Case MGrid1.Columns("Kur1TopKDV").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByKur1TopKDV)
                    Case MGrid1.Columns("Kur2TopKDV").HeaderText
                        Array.Sort(Of MaliyetSatiriType)(FirstMGrid, New MaliyetSatiriType.SortByKur2TopKDV)
                    Case Else
                        ' An unmatched sorter text leaves the grid untouched, but the undo
                        ' snapshot has already been recorded, and MGrid_Enableds is skipped.
                        Exit Sub
                End Select
                'Appworking=true başlat
                AppWorking(True)
                'MGride Ataması
                For i3 = 0 To FirstMGrid.Length - 1
                    ' Sorted element i goes to SelIdx(i). In the 7, 5, 2 example, the first sorted
                    ' row is written to row 7 and the last to row 2.
                    Call SetTOMGrid1(SelIdx(i3), FirstMGrid(i3))
                Next
                'Appworking=false kapat
                AppWorking(False)
            End If
            ' Runs after any sort or an empty selection, updating which toolbar controls are
            ' enabled for the current grid state.
            MGrid_Enableds()
        Catch ex As Exception
            Call AddtoAppDebugger("Exception Raised")
            With ex
                Call AddtoAppDebugger("    Source:" + .Source)
                Call AddtoAppDebugger("    StackTrace:" + .StackTrace)
                Call AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub
#End Region
#End Region

#Region "PropertyGrid Controls"
#Region "PropertyGrid1"
#End Region
#Region "PropertyGrid2"
#End Region
#End Region

End Class
