' Prints the cost form's reports one page per PrintPage call, choosing the content from the
' selected tab: one of two cost grids as a paginated table, or a cover page of project fields.
' Paging state lives outside the handler: drIndex holds the index of the last row printed and
' SayfaNo the page number, so each call resumes after the previous page's last row and sets
' HasMorePages until the grid is exhausted. Those fields must hold their start values when a print
' job begins. The cover page's lines are chosen by the checked items of KapakList.
Imports System.Drawing.Printing

Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checked positions in this list, not their captions, decide which cover lines are
    ''' printed: position 0 is the project name, 1 the company name, and so on up to 16.
    ''' </summary>
    Friend WithEvents KapakList As CheckedListBox


#Region " Print Reports"
    ''' <summary>
    ''' Runs once per page, and the framework calls it again while HasMorePages is True. Tab 2
    ''' prints MGrid1 and tab 3 prints MGrid2 as tables. Tab 4 prints the cover. Any other tab draws
    ''' nothing and ends the job after one blank page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim dg As DataGridView
            Dim p1 As Point, p2 As Point, V_Space As Integer
            Dim dc As DataGridViewColumn
            Dim dr As DataGridViewRow
            ' Starts black and is reset for every cell, so a red cell does not carry its color to
            ' the next cell.
            Dim drColor As Brush = Brushes.Black
            Dim s As String
            Dim font As Font
            Dim boldFont As Font = Nothing
            Dim i, j As Integer
            If TabControl1.SelectedIndex = 2 Then
                dg = Me.MGrid1
                ' j is the running vertical pen position and i the horizontal one. Both start from
                ' the document's default margins, not from e.MarginBounds.
                j = PrintDocument1.DefaultPageSettings.Margins.Top
                i = PrintDocument1.DefaultPageSettings.Margins.Left
                font = New Font("Arial", 6, FontStyle.Italic)
                ' The page number is drawn from SayfaNo before it is increased at the end of this
                ' page.
                s = "Proje Adı : " & MyProje.Name & ". İnce İnşaat Maliyet Tablosu.     Sayfa : " & SayfaNo
                ' The title's x position is derived from the form caption's length, not from the
                ' drawn string. For example, a 650-unit margin width, a 20-character caption and a
                ' 10-unit font height give x = 650 - 200 = 450.
                i = e.MarginBounds.Width - Me.Text.Length * font.Height
                e.Graphics.DrawString(s, font, Brushes.Brown, i, j + font.Height)
                ' Each text line is drawn at j + font.Height, and j then advances by one font
                ' height. Every line therefore sits one line below the running position.
                j = j + font.Height
                i = PrintDocument1.DefaultPageSettings.Margins.Left
                For Each dc In dg.Columns
                    ' Only columns for which IsInIncePrintCols_Check accepts the header text are
                    ' printed. The row loop below uses the same check, so header and cell x
                    ' positions stay aligned.
                    If IsInIncePrintCols_Check(dc.HeaderText) Then
                        ' The previous font is disposed before each replacement, so only the last
                        ' bold header font is still alive after the loop.
                        font.Dispose()
                        font = New Font("Arial", 6, FontStyle.Bold)
                        s = dc.HeaderText
                        e.Graphics.DrawString(s, font, Brushes.Navy, i, j + font.Height)
                        ' Each printed column advances x by its width plus a tenth. Because "/"
                        ' yields a Double, the sum is rounded back to Integer. A width of 100
                        ' gives 110, and a width of 95 gives 104.5, which rounds to 104.
                        i = i + (dc.Width + dc.Width / 10)
                    End If
                Next
                j = j + font.Height
                ' Handing the header font to boldFont means it is disposed either when the first
                ' bold row font replaces it or at the end of the page.
                boldFont = font
                i = PrintDocument1.DefaultPageSettings.Margins.Left
                For Each dr In dg.Rows
                    ' A stored drIndex of 0 is read as the start state and becomes -1. That way
                    ' row 0 passes the "greater than last printed" test on the first page.
                    If drIndex = 0 Then drIndex = -1
                    ' Rows up to drIndex were printed on earlier pages and are skipped. This is
                    ' how a later page resumes where the last one stopped.
                    If dr.Index > drIndex Then
                        ' The page is full once the pen reaches the bottom margin. The current row
                        ' is left unprinted for the next page, because drIndex still points at the
                        ' row before it.
                        If j >= e.MarginBounds.Bottom Then
                            Exit For
                        End If
                        For Each dc In dg.Columns
                            If IsInIncePrintCols_Check(dc.HeaderText) Then
                                s = dr.Cells(dc.Index).Value()
                                ' A row's cells use the row's default cell style font. That font
                                ' is owned by the grid and is not disposed here.
                                font = dr.DefaultCellStyle.Font
                                ' Only the cell's own ForeColor is checked. A cell made red
                                ' through the row or column style prints black.
                                If dr.Cells(dc.Index).Style.ForeColor = Color.Red Then
                                    drColor = Brushes.Red
                                Else
                                    drColor = Brushes.Black
                                End If
                                ' Rows whose ID is negative and above -700 print bold. For
                                ' example, -5 is bold, while -700 and 3 are regular. A new bold
                                ' font is made per cell, and the previous bold one is disposed
                                ' first.
                                If dr.Cells("ID").Value() < 0 And dr.Cells("ID").Value() > -700 Then
                                    If boldFont IsNot Nothing Then boldFont.Dispose()
                                    boldFont = New Font(font, FontStyle.Bold)
                                    font = boldFont
                                End If
                                e.Graphics.DrawString(s, font, drColor, i, j + font.Height)
                                i = i + (dc.Width + dc.Width / 10)
                            End If
                        Next
                        ' The row height is the height of the last font used in that row, which
                        ' may be the bold one.
                        j = j + font.Height
                        i = PrintDocument1.DefaultPageSettings.Margins.Left
                        p1 = New Point(i, j)
                        ' The separator runs from the left margin to the paper edge on the printed
                        ' axis. That is the paper height in landscape and the paper width
                        ' otherwise.
                        p2 = New Point(IIf(PrintDocument1.DefaultPageSettings.Landscape, _
                                            PrintDocument1.DefaultPageSettings.PaperSize.Height, _
                                                PrintDocument1.DefaultPageSettings.PaperSize.Width), j)
                        ' Separators alternate color by row index: even rows get black and odd
                        ' rows get navy.
                        If dr.Index Mod 2 = 0 Then
                            e.Graphics.DrawLine(Pens.Black, p1, p2)
                        Else
                            e.Graphics.DrawLine(Pens.Navy, p1, p2)
                        End If
                        ' Recording each printed row lets the next PrintPage call continue after
                        ' it.
                        drIndex = dr.Index
                    End If
                Next
                ' This releases the last bold font, or the header font if no row needed bold.
                If boldFont IsNot Nothing Then boldFont.Dispose()
                ' More pages are requested while the last printed row is not the grid's last row.
                ' With 50 rows, stopping after row 31 gives 31 < 49, so another page follows and
                ' starts at row 32.
                If drIndex < dg.Rows.Count - 1 Then
                    e.HasMorePages = True
                    j = PrintDocument1.DefaultPageSettings.Margins.Top
                    ' The increased number is printed in the next page's title.
                    SayfaNo = SayfaNo + 1
                Else
                    e.HasMorePages = False
                End If
                Exit Sub
            End If


            ' This mirrors the tab-2 table for MGrid2. The differences are IsInKabaPrintCols_Check
            ' as the column filter and the "ID1" column for the bold-row test. The rules for
            ' paging, drIndex and SayfaNo are the same.
            If TabControl1.SelectedIndex = 3 Then
                dg = Me.MGrid2
                j = PrintDocument1.DefaultPageSettings.Margins.Top
                i = PrintDocument1.DefaultPageSettings.Margins.Left
                font = New Font("Arial", 6, FontStyle.Italic)
                s = "Proje Adı : " & MyProje.Name & ". Kaba İnşaat Maliyet Tablosu.     Sayfa : " & SayfaNo
                i = e.MarginBounds.Width - Me.Text.Length * font.Height
                e.Graphics.DrawString(s, font, Brushes.Brown, i, j + font.Height)
                j = j + font.Height
                i = PrintDocument1.DefaultPageSettings.Margins.Left
                For Each dc In dg.Columns
                    If IsInKabaPrintCols_Check(dc.HeaderText) Then
                        font.Dispose()
                        font = New Font("Arial", 6, FontStyle.Bold)
                        s = dc.HeaderText
                        e.Graphics.DrawString(s, font, Brushes.Navy, i, j + font.Height)
                        i = i + (dc.Width + dc.Width / 10)
                    End If
                Next
                j = j + font.Height
                boldFont = font
                i = PrintDocument1.DefaultPageSettings.Margins.Left
                For Each dr In dg.Rows
                    ' The same drIndex is shared with the tab-2 table, so it must be at its start
                    ' value before either report begins.
                    If drIndex = 0 Then drIndex = -1
                    If dr.Index > drIndex Then
                        If j >= e.MarginBounds.Bottom Then
                            Exit For
                        End If
                        For Each dc In dg.Columns
                            If IsInKabaPrintCols_Check(dc.HeaderText) Then
                                s = dr.Cells(dc.Index).Value()
                                font = dr.DefaultCellStyle.Font
                                If dr.Cells(dc.Index).Style.ForeColor = Color.Red Then
                                    drColor = Brushes.Red
                                Else
                                    drColor = Brushes.Black
                                End If
                                ' The bold rule matches the tab-2 table but reads ID1: values from
                                ' -699 to -1 print bold.
                                If dr.Cells("ID1").Value() < 0 And dr.Cells("ID1").Value() > -700 Then
                                    If boldFont IsNot Nothing Then boldFont.Dispose()
                                    boldFont = New Font(font, FontStyle.Bold)
                                    font = boldFont
                                End If
                                e.Graphics.DrawString(s, font, drColor, i, j + font.Height)
                                i = i + (dc.Width + dc.Width / 10)
                            End If
                        Next
                        j = j + font.Height
                        i = PrintDocument1.DefaultPageSettings.Margins.Left
                        p1 = New Point(i, j)
                        p2 = New Point(IIf(PrintDocument1.DefaultPageSettings.Landscape, _
                                            PrintDocument1.DefaultPageSettings.PaperSize.Height, _
                                                PrintDocument1.DefaultPageSettings.PaperSize.Width), j)
                        If dr.Index Mod 2 = 0 Then
                            e.Graphics.DrawLine(Pens.Black, p1, p2)
                        Else
                            e.Graphics.DrawLine(Pens.Navy, p1, p2)
                        End If
                        drIndex = dr.Index
                    End If
                Next
                If boldFont IsNot Nothing Then boldFont.Dispose()
                ' Paging ends here exactly as in the tab-2 table, by comparing the last printed
                ' row with the grid's last index.
                If drIndex < dg.Rows.Count - 1 Then
                    e.HasMorePages = True
                    j = PrintDocument1.DefaultPageSettings.Margins.Top
                    SayfaNo = SayfaNo + 1
                Else
                    e.HasMorePages = False
                End If
                Exit Sub
            End If

            ''kapak      
            If TabControl1.SelectedIndex = 4 Then
                ' Each cover line sits 30 units below the previous one, and every string is drawn
                ' 20 units below its running top.
                V_Space = 30
                Dim StartTop As Integer
                Dim startLeft As Integer
                ' The cover uses local positions, so it does not touch drIndex or SayfaNo. It
                ' never sets HasMorePages, so it always prints as a single page.
                StartTop = PrintDocument1.DefaultPageSettings.Margins.Top
                startLeft = PrintDocument1.DefaultPageSettings.Margins.Left

                ' Lines are printed in the order of the checked indices, which CheckedIndices
                ' lists in ascending order. Unchecked items leave no gap.
                For i = 0 To Me.KapakList.CheckedIndices.Count() - 1

                    ' The checked item's position selects the project field to print. A position
                    ' above 16 matches no case and prints nothing.
                    Select Case KapakList.CheckedIndices(i)

                        Case 0
                            s = "Proje Adı : " + MyProje.Name
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 1
                            s = "Şirket Adı : " + MyProje.SirketAdi
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 2
                            s = "Tarih : " + MyProje.Tarih.ToString
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 3
                            s = "Ada Parsel : " + MyProje.AdaParsel
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 4
                            s = "Ruhsat No : " + MyProje.RuhsatNo
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 5
                            s = "Mevkii : " + MyProje.Mevkii
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 6
                            s = "Dönüm : " + MyProje.Donum
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 7
                            s = "Şantiye Şefi : " + MyProje.SantiyeSefi
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 8
                            ' The count fields are joined with "&", which converts a non-string
                            ' value to text. The text fields above are joined with "+".
                            s = "Toplam Blok Adet : " & MyProje.ToplamBlokAdet
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 9
                            s = "Toplam Daire Adet : " & MyProje.ToplamDaireAdet
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 10
                            s = "Toplam Kat Adet : " & MyProje.ToplamKatAdet
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 11
                            s = "Toplam Oda Adet : " & MyProje.ToplamOdaAdet
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 12
                            s = "Toplam İnce İş Kalem Adet : " & MyProje.InceIsKalemAdet
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 13
                            s = "Toplam Kaba İş Kalem Adet : " & MyProje.KabaIsKalemAdet
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 14
                            ' The three price items each print four lines: the amount in the first
                            ' and second currencies, each without and then with KDV. The currency
                            ' names are taken from Kur1Label and Kur2Label.
                            s = "Toplam İnce İnşaat Fiyat : " & MyProje.InceInsFiyatKur1 & " " & Kur1Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam İnce İnşaat Fiyat : " & MyProje.InceInsFiyatKur2 & " " & Kur2Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam İnce İnşaat Fiyat(KDV) : " & MyProje.InceInsFiyatKur1KDV & " " & Kur1Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam İnce İnşaat Fiyat(KDV) : " & MyProje.InceInsFiyatKur2KDV & " " & Kur2Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 15
                            s = "Toplam Kaba İnşaat Fiyat : " & MyProje.KabaInsFiyatKur1 & " " & Kur1Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam Kaba İnşaat Fiyat : " & MyProje.KabaInsFiyatKur2 & " " & Kur2Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam Kaba İnşaat Fiyat(KDV) : " & MyProje.KabaInsFiyatKur1KDV & " " & Kur1Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam Kaba İnşaat Fiyat(KDV) : " & MyProje.KabaInsFiyatKur2KDV & " " & Kur2Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                        Case 16
                            s = "Toplam İnşaat Fiyat : " & MyProje.TopInsFiyatKur1 & " " & Kur1Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam İnşaat Fiyat : " & MyProje.TopInsFiyatKur2 & " " & Kur2Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam İnşaat Fiyat(KDV) : " & MyProje.TopInsFiyatKur1KDV & " " & Kur1Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space
                            s = "Toplam İnşaat Fiyat(KDV) : " & MyProje.TopInsFiyatKur2KDV & " " & Kur2Label.Text
                            font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(s, font, Brushes.Black, startLeft, StartTop + 20)
                            StartTop = StartTop + V_Space

                    End Select
                Next
                ' The cover returns without setting HasMorePages, which stays False, so the job
                ' ends after this page.
                Exit Sub
            End If

        Catch ex As Exception
            ' Any exception is only written to the debug log as source, stack trace and message.
            ' The handler then returns normally, so the print job is not aborted by an error.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

#End Region

End Class
