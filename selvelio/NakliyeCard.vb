' Shows and edits a transport table for one building element: each row has a material name, a
' vehicle type, a total amount to carry, a per-trip capacity, a unit and a trip count. The caller
' sets CallerClass, sets either Callerdaire or CallerKabaInsIs, and passes any saved rows in
' MyNakliye before showing the form; on load those rows are copied into Grid1. RefreshLoad instead
' rebuilds the rows by walking the caller's work items and summing each sub-item's value under a
' combined name key, held in two parallel lists. Cell edits recompute trips as the total divided
' by the capacity, rounded up. OK copies the grid back into MyNakliye for the caller to read.
Imports selvelio.DefMod
Imports selvelio.ProjeFunc

Public Class NakliyeCard
    ''' <summary>
    ''' Selects which source RefreshLoad and the form title read: "daire" uses Callerdaire and
    ''' "KabaINS" uses CallerKabaInsIs. Any other value gives an empty grid on recompute and leaves
    ''' the title unchanged.
    ''' </summary>
    Public CallerClass As String
    Public Callerdaire As Daire
    Public CallerKabaInsIs As KabaInsaatIsı
    ''' <summary>
    ''' Rows in and out of the form: MyNakliyeToForm reads it on load, and FormToMyNakliye replaces
    ''' it as a whole when OK is pressed. Cancel leaves it as it was passed in.
    ''' </summary>
    Public MyNakliye() As NakliyeType
    ''' <summary>
    ''' Holds keys of the form work item name, "-", sub-item name, one per distinct key.
    ''' ToplamHacimList holds the running total at the same index, so the two lists must always grow
    ''' together.
    ''' </summary>
    Dim AltIsKalemList As ArrayList
    Dim ToplamHacimList As ArrayList
    ''' <summary>
    ''' Last row removed by SatirSil. Only one row is kept, so a second delete replaces it and the
    ''' earlier row can no longer be restored.
    ''' </summary>
    Dim UndoRow As DataGridViewRow


    ''' <summary>
    ''' Returns True when the key has already been collected. When the list has not been created
    ''' yet, the function falls through and returns its default False.
    ''' </summary>
    Private Function IsElementOfAltIsKalemList(ByVal pName As String) As Boolean
        Try
            If Not IsNothing(AltIsKalemList) Then
                IsElementOfAltIsKalemList = AltIsKalemList.Contains(pName)
            End If
        Catch ex As Exception
            ' Exceptions here and in the other methods are written to the debug log and swallowed,
            ' so the form stays open and the method returns whatever it had reached.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Function
    ''' <summary>
    ''' Linear search for the index of a key, used to find the matching total in ToplamHacimList.
    ''' RefreshLoad calls it only after IsElementOfAltIsKalemList has reported the key present, so a
    ''' match is expected.
    ''' </summary>
    Private Function AltIsKalemListIDbyNAME(ByVal pName As String) As Long
        Try
            Dim i As Integer
            i = AltIsKalemList.Count - 1
            For n As Integer = 0 To i
                If pName = AltIsKalemList(n) Then
                    AltIsKalemListIDbyNAME = n
                    Exit Function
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
    End Function
    ''' <summary>
    ''' Recomputes every row from the caller's data and discards the current grid contents.
    ''' MyNakliye itself is not touched until OK is pressed.
    ''' </summary>
    Private Sub RefreshLoad()
        Try
            ' Answering No leaves the grid and the collected lists as they were.
            Dim Sonuc = MessageBox.Show("Bu işlem nakliye kartındaki tüm değişikliklerin kaybolmasına neden olacaktır, devam etmek istiyormusunuz?", "Yeniden Yükle", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Sonuc = MsgBoxResult.No Then
                Exit Sub
            End If
            ' The grid and both lists are reset before collecting, so totals start at zero and old
            ' keys do not carry over.
            ClearGrid1()
            AltIsKalemList = New ArrayList
            ToplamHacimList = New ArrayList
            AddtoAppDebugger("---NAKLİYE AUTO CALC---")
            ' Keys are added in the order the caller's items are visited, and that order becomes
            ' the row order until the user sorts.
            Select Case CallerClass
                Case "daire"
                    AddtoAppDebugger("Daire: " & Callerdaire.Name)
                    Dim i, j, k, l, c As Long
                    Dim t As Integer
                    ' Each flat-level work item contributes its sub-items, and totals merge by
                    ' key. If two work items named "A" each have a sub-item "B" with values 2.5
                    ' and 1.5, one entry "A-B" ends up with 4.0.
                    For i = 1 To Callerdaire.IsKalemAdet
                        Select Case Callerdaire.IsKalemi(i).ID
                            ' This branch and Case Else do the same accumulation and differ only
                            ' in the debug text they log.
                            Case 93, 94, 95, 96, 109, 116, 132, 159, 164, 169
                                AddtoAppDebugger("Daire İçi Sarf Malzemesi")
                                For j = 1 To Callerdaire.IsKalemi(i).AltIsKalemAdet
                                    If Not IsElementOfAltIsKalemList(Callerdaire.IsKalemi(i).Name & "-" & Callerdaire.IsKalemi(i).AltIsKalemi(j).Name) Then
                                        AltIsKalemList.Add(Callerdaire.IsKalemi(i).Name & "-" & Callerdaire.IsKalemi(i).AltIsKalemi(j).Name)
                                        ToplamHacimList.Add(Callerdaire.IsKalemi(i).AltIsKalemi(j).MinhaliDeger)
                                    Else
                                        t = AltIsKalemListIDbyNAME(Callerdaire.IsKalemi(i).Name & "-" & Callerdaire.IsKalemi(i).AltIsKalemi(j).Name)
                                        ToplamHacimList(t) += Callerdaire.IsKalemi(i).AltIsKalemi(j).MinhaliDeger
                                        AddtoAppDebugger("   " & Callerdaire.IsKalemi(i).AltIsKalemi(j).Name & " = " & CStr(Callerdaire.IsKalemi(i).AltIsKalemi(j).MinhaliDeger))
                                    End If
                                Next
                            Case Else
                                AddtoAppDebugger("Daire İçi Sarf Malzemesi olmayan")
                                For j = 1 To Callerdaire.IsKalemi(i).AltIsKalemAdet
                                    If Not IsElementOfAltIsKalemList(Callerdaire.IsKalemi(i).Name & "-" & Callerdaire.IsKalemi(i).AltIsKalemi(j).Name) Then
                                        AltIsKalemList.Add(Callerdaire.IsKalemi(i).Name & "-" & Callerdaire.IsKalemi(i).AltIsKalemi(j).Name)
                                        ToplamHacimList.Add(Callerdaire.IsKalemi(i).AltIsKalemi(j).MinhaliDeger)
                                    Else
                                        t = AltIsKalemListIDbyNAME(Callerdaire.IsKalemi(i).Name & "-" & Callerdaire.IsKalemi(i).AltIsKalemi(j).Name)
                                        ToplamHacimList(t) += Callerdaire.IsKalemi(i).AltIsKalemi(j).MinhaliDeger
                                        AddtoAppDebugger("   " & Callerdaire.IsKalemi(i).AltIsKalemi(j).Name & " = " & CStr(Callerdaire.IsKalemi(i).AltIsKalemi(j).MinhaliDeger))
                                    End If
                                Next
                        End Select
                    Next
                    ' The second pass walks every floor, room and room work item. Room entries
                    ' share the same key space, so a room sub-item with the same work item and
                    ' sub-item names as a flat-level one adds to that same total.
                    For j = 1 To Callerdaire.KatAdet
                        For k = 1 To Callerdaire.Kati(j).OdaAdet
                            For l = 1 To Callerdaire.Kati(j).Odasi(k).IsKalemAdet
                                Select Case Callerdaire.Kati(j).Odasi(k).IsKalemi(l).ID
                                    ' As in the flat-level cases, both branches accumulate in the
                                    ' same way and differ only in what they log.
                                    Case 42, 86
                                        AddtoAppDebugger("Oda İçi Sarf Malzemesi")
                                        For c = 1 To Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemAdet
                                            If Not IsElementOfAltIsKalemList(Callerdaire.Kati(j).Odasi(k).IsKalemi(l).Name & "-" & Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).Name) Then
                                                AltIsKalemList.Add(Callerdaire.Kati(j).Odasi(k).IsKalemi(l).Name & "-" & Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).Name)
                                                ToplamHacimList.Add(Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).MinhaliDeger)
                                            Else
                                                t = AltIsKalemListIDbyNAME(Callerdaire.Kati(j).Odasi(k).IsKalemi(l).Name & "-" & Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).Name)
                                                ToplamHacimList(t) += Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).MinhaliDeger
                                            End If
                                        Next
                                    Case Else
                                        AddtoAppDebugger("Oda İçi Sarf Malzemesi olmayan")
                                        For c = 1 To Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemAdet
                                            If Not IsElementOfAltIsKalemList(Callerdaire.Kati(j).Odasi(k).IsKalemi(l).Name & "-" & Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).Name) Then
                                                AltIsKalemList.Add(Callerdaire.Kati(j).Odasi(k).IsKalemi(l).Name & "-" & Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).Name)
                                                ToplamHacimList.Add(Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).MinhaliDeger)
                                            Else
                                                t = AltIsKalemListIDbyNAME(Callerdaire.Kati(j).Odasi(k).IsKalemi(l).Name & "-" & Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).Name)
                                                ToplamHacimList(t) += Callerdaire.Kati(j).Odasi(k).IsKalemi(l).AltIsKalemi(c).MinhaliDeger
                                            End If
                                        Next
                                End Select
                            Next
                        Next
                    Next
                    ' Each brick entry feeds four fixed keys. Cement, coarse sand and water add
                    ' their amounts, and the brick key adds the piece count, so three entries with
                    ' Adet 100, 200 and 50 give a "Sarfiyat Malzemeleri-Tuğla" total of 350.
                    For i = 1 To Callerdaire.TuglaAdet
                        AddtoAppDebugger("Tuğla")
                        If Not IsElementOfAltIsKalemList("Sarfiyat Malzemeleri-Çimento") Then
                            AltIsKalemList.Add("Sarfiyat Malzemeleri-Çimento")
                            ToplamHacimList.Add(Callerdaire.Tuglasi(i).CimentoDeger)
                            AddtoAppDebugger("   Çimento+:" & CStr(Callerdaire.Tuglasi(i).CimentoDeger))
                        Else
                            ' j, k, l and c are reused here as list indexes; the room loops above
                            ' have finished, so their counters are free.
                            j = AltIsKalemListIDbyNAME("Sarfiyat Malzemeleri-Çimento")
                            ToplamHacimList(j) += Callerdaire.Tuglasi(i).CimentoDeger
                            AddtoAppDebugger("   Çimento+:" & CStr(Callerdaire.Tuglasi(i).CimentoDeger))
                        End If
                        If Not IsElementOfAltIsKalemList("Sarfiyat Malzemeleri-Kaba Kum") Then
                            AltIsKalemList.Add("Sarfiyat Malzemeleri-Kaba Kum")
                            ToplamHacimList.Add(Callerdaire.Tuglasi(i).KumDeger)
                            AddtoAppDebugger("   Kaba Kum+:" & CStr(Callerdaire.Tuglasi(i).KumDeger))
                        Else
                            k = AltIsKalemListIDbyNAME("Sarfiyat Malzemeleri-Kaba Kum")
                            ToplamHacimList(k) += Callerdaire.Tuglasi(i).KumDeger
                            AddtoAppDebugger("   Kaba Kum+:" & CStr(Callerdaire.Tuglasi(i).KumDeger))
                        End If
                        If Not IsElementOfAltIsKalemList("Sarfiyat Malzemeleri-Su") Then
                            AltIsKalemList.Add("Sarfiyat Malzemeleri-Su")
                            ToplamHacimList.Add(Callerdaire.Tuglasi(i).SuDeger)
                            AddtoAppDebugger("   Su+:" & CStr(Callerdaire.Tuglasi(i).SuDeger))
                        Else
                            l = AltIsKalemListIDbyNAME("Sarfiyat Malzemeleri-Su")
                            ToplamHacimList(l) += Callerdaire.Tuglasi(i).SuDeger
                            AddtoAppDebugger("   Su+:" & CStr(Callerdaire.Tuglasi(i).SuDeger))
                        End If
                        If Not IsElementOfAltIsKalemList("Sarfiyat Malzemeleri-Tuğla") Then
                            AltIsKalemList.Add("Sarfiyat Malzemeleri-Tuğla")
                            ToplamHacimList.Add(Callerdaire.Tuglasi(i).Adet)
                            AddtoAppDebugger("   Adet+:" & CStr(Callerdaire.Tuglasi(i).Adet))
                        Else
                            c = AltIsKalemListIDbyNAME("Sarfiyat Malzemeleri-Tuğla")
                            ToplamHacimList(c) += Callerdaire.Tuglasi(i).Adet
                            AddtoAppDebugger("   Adet+:" & CStr(Callerdaire.Tuglasi(i).Adet))
                        End If
                    Next
                ' The KabaINS source has one level of work items and sub-items. They are merged by
                ' the same key rule, without a debug line per value.
                Case "KabaINS"
                    AddtoAppDebugger("Kaba İnşaat" & CallerKabaInsIs.Name)
                    Dim i, j, t As Long
                    For i = 1 To CallerKabaInsIs.IsKalemAdet
                        For j = 1 To CallerKabaInsIs.IsKalemi(i).AltIsKalemAdet
                            If Not IsElementOfAltIsKalemList(CallerKabaInsIs.IsKalemi(i).Name & "-" & CallerKabaInsIs.IsKalemi(i).AltIsKalemi(j).Name) Then
                                AltIsKalemList.Add(CallerKabaInsIs.IsKalemi(i).Name & "-" & CallerKabaInsIs.IsKalemi(i).AltIsKalemi(j).Name)
                                ToplamHacimList.Add(CallerKabaInsIs.IsKalemi(i).AltIsKalemi(j).MinhaliDeger)
                            Else
                                t = AltIsKalemListIDbyNAME(CallerKabaInsIs.IsKalemi(i).Name & "-" & CallerKabaInsIs.IsKalemi(i).AltIsKalemi(j).Name)
                                ToplamHacimList(t) += CallerKabaInsIs.IsKalemi(i).AltIsKalemi(j).MinhaliDeger
                            End If
                        Next
                    Next
            End Select
            AddtoAppDebugger("---------END OF NAKLIYE----------------")
            ' Each collected key becomes a row with only the name and total set. Vehicle type,
            ' capacity, unit and trips stay at their defaults for the user to fill in, and
            ' CellEndEdit then computes the trips.
            If Not IsNothing(AltIsKalemList) Then
                Dim j As Long
                For j = 0 To AltIsKalemList.Count - 1
                    Dim yy As NakliyeType = Nothing
                    yy.IsKalemAdi = AltIsKalemList(j).ToString
                    yy.TopHacim = ToplamHacimList(j)
                    AddTOGrid1(yy)
                Next
            End If
            ' Button states are refreshed because the row count has changed.
            Enableds()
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
    ''' Enables the delete button only when there are rows, and the undo button only while a removed
    ''' row is held in UndoRow. Call it after any change to the rows or to UndoRow.
    ''' </summary>
    Private Sub Enableds()
        Try
            If Grid1.RowCount = 0 Then
                SatirSil.Enabled = False
            Else
                SatirSil.Enabled = True
            End If

            If IsNothing(UndoRow) Then
                UndoButton.Enabled = False
            Else
                UndoButton.Enabled = True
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
    Private Sub ClearGrid1()
        Grid1.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Appends one row and fills its six columns in order: name, vehicle type, total, per-trip
    ''' capacity, unit and trips. The new row is the last one, so its index is RowCount - 1.
    ''' CellEndEdit and FormToMyNakliye rely on this column order.
    ''' </summary>
    Private Sub AddTOGrid1(ByVal pNak As NakliyeType)
        Try
            Grid1.Rows.Add()
            Dim i As Integer = Grid1.RowCount - 1
            Grid1.Item(0, i).Value = pNak.IsKalemAdi
            Grid1.Item(1, i).Value = pNak.AracTipi
            Grid1.Item(2, i).Value = pNak.TopHacim
            Grid1.Item(3, i).Value = pNak.Hacim
            Grid1.Item(4, i).Value = pNak.Birim
            Grid1.Item(5, i).Value = pNak.Sefer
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
    ''' Replaces the grid contents with the saved rows; a Nothing array leaves the grid empty.
    ''' </summary>
    Private Sub MyNakliyeToForm()
        Try
            Dim j As Long
            Grid1.Rows.Clear()
            If IsNothing(MyNakliye) Then Exit Sub
            For j = 0 To MyNakliye.Length - 1
                AddTOGrid1(MyNakliye(j))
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
    ''' Rebuilds MyNakliye from scratch with one element per grid row. With zero rows, sonrow is -1
    ''' and ReDim yields an empty array. Total, capacity and trips fall back to 0 when the cell text
    ''' is not numeric, while name, vehicle type and unit are copied as they are.
    ''' </summary>
    Private Sub FormToMyNakliye()
        Try
            Dim y As Integer
            Dim sonrow As Integer = Grid1.RowCount - 1
            ReDim MyNakliye(sonrow)
            For y = 0 To sonrow
                MyNakliye(y).IsKalemAdi = Grid1.Item(0, y).Value
                MyNakliye(y).AracTipi = Grid1.Item(1, y).Value
                MyNakliye(y).TopHacim = IIf(IsNumeric(Grid1.Item(2, y).Value.ToString), Grid1.Item(2, y).Value, 0)
                MyNakliye(y).Hacim = IIf(IsNumeric(Grid1.Item(3, y).Value.ToString), Grid1.Item(3, y).Value, 0)
                MyNakliye(y).Birim = Grid1.Item(4, y).Value
                MyNakliye(y).Sefer = IIf(IsNumeric(Grid1.Item(5, y).Value.ToString), Grid1.Item(5, y).Value, 0)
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
    ''' DialogResult is set and the grid is copied into MyNakliye before the form closes, so the
    ''' caller finds both ready once ShowDialog returns.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        FormToMyNakliye()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closes without copying, so MyNakliye keeps what the caller passed in.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens with the saved rows instead of recomputing; the user must press RefLoad to rebuild
    ''' from the caller's data.
    ''' </summary>
    Private Sub NakliyeCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Opacity = MyOpacity
            Select Case CallerClass
                Case "daire"
                    Me.Text = "Daire: " & Callerdaire.Name & " Nakliyesi"
                Case "KabaINS"
                    Me.Text = "Kaba İnşaat: " & CallerKabaInsIs.Name & " Nakliyesi"
            End Select
            MyNakliyeToForm()
            Enableds()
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
    ''' Adds an empty row, built from a default NakliyeType, for manual entry.
    ''' </summary>
    Private Sub SatirEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatirEkle.Click
        Try
            Dim yy As NakliyeType = Nothing
            AddTOGrid1(yy)
            Enableds()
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
    ''' Validates an edited cell by its column and keeps trips in step with total and capacity. For
    ''' a numeric total or capacity, the value is stored as Single and trips become total divided by
    ''' capacity, rounded up: total 25 and capacity 8 give 3.125, so 4 trips. A zero capacity sets
    ''' trips to 0 instead of dividing. Non-numeric input becomes 0 without recomputing trips.
    ''' Column 4 needs no check.
    ''' </summary>
    Private Sub Grid1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEndEdit
        Try
            Select Case e.ColumnIndex
                Case 2, 3
                    If IsNumeric(Grid1.Item(e.ColumnIndex, e.RowIndex).Value) Then
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = CSng(Grid1.Item(e.ColumnIndex, e.RowIndex).Value)
                        ' The capacity cell is read even when the total was the cell edited, so
                        ' editing either one produces the same trip count.
                        If CSng(Grid1.Item(3, e.RowIndex).Value) <> 0 Then
                            Grid1.Item(5, e.RowIndex).Value = Math.Ceiling(Grid1.Item(2, e.RowIndex).Value / Grid1.Item(3, e.RowIndex).Value)
                        Else
                            Grid1.Item(5, e.RowIndex).Value = 0
                        End If
                    Else
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = 0
                    End If
                Case 5
                    If IsNumeric(Grid1.Item(e.ColumnIndex, e.RowIndex).Value) Then
                        ' A typed trip count is rounded up: 3.2 becomes 4 and 3 stays 3.
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = Math.Ceiling(Grid1.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        Grid1.Item(e.ColumnIndex, e.RowIndex).Value = 0
                    End If
                Case 4

            End Select
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub SatirSil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatirSil.Click
        Try
            ' When only cells are selected, the row of the first selected cell is selected first,
            ' so that SelectedRows(0) refers to it.
            If Grid1.SelectedRows.Count = 0 And Grid1.SelectedCells.Count > 0 Then
                Grid1.Rows(Grid1.SelectedCells(0).RowIndex).Selected = True
            End If
            ' The row is saved before removal so that UndoButton can add it back.
            UndoRow = Grid1.SelectedRows(0)
            Grid1.Rows.Remove(Grid1.SelectedRows(0))
            Enableds()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub RefLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefLoad.Click
        RefreshLoad()
    End Sub

    ''' <summary>
    ''' Both sort buttons order the rows by the name column only.
    ''' </summary>
    Private Sub SortAZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortAZ.Click
        Grid1.Sort(Grid1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    Private Sub SortZA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortZA.Click
        Grid1.Sort(Grid1.Columns(0), System.ComponentModel.ListSortDirection.Descending)
    End Sub

    ''' <summary>
    ''' A right-click opens the TB_Calc value dialog at the cursor. The dialog starts with the first
    ''' selected cell's value and gets the item list from SagTusItemleri when one is returned.
    ''' </summary>
    Private Sub Grid1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid1.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Right And Grid1.SelectedCells.Count <> 0 Then
                Dim IcerikDegeri As Double = Grid1.SelectedCells(0).Value
                Dim ItemType() As CalcItemType
                Call SagTusItemleri(ItemType)
                Dim ImlecKonumu As Point = System.Windows.Forms.Cursor.Position
                Dim DegerGir As TB_Calc = New TB_Calc(ImlecKonumu.X, ImlecKonumu.Y, IcerikDegeri.ToString)
                If Not IsNothing(ItemType) Then
                    DegerGir.GetItem = ItemType
                End If
                DegerGir.ShowDialog()
                If DegerGir.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' The dialog's result is stored as Single, as CellEndEdit does for numeric
                    ' columns.
                    Grid1.SelectedCells(0).Value = CSng(DegerGir.ReturnValue)
                End If
                DegerGir.Dispose()
                ' CellEndEdit is called directly so that a value entered through the dialog gets
                ' the same validation and trip recomputation as a typed one.
                Dim e1 As System.Windows.Forms.DataGridViewCellEventArgs = New System.Windows.Forms.DataGridViewCellEventArgs(Grid1.SelectedCells(0).ColumnIndex, Grid1.SelectedCells(0).RowIndex)
                Grid1_CellEndEdit(Grid1.SelectedCells(0), e1)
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

    ''' <summary>
    ''' Appends the saved row at the end of the grid, not at its former position. UndoRow is then
    ''' cleared so the same row cannot be added twice.
    ''' </summary>
    Private Sub UndoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoButton.Click
        Try
            Grid1.Rows.Add(UndoRow)
            UndoRow = Nothing
            Enableds()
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
