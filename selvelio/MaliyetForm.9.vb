' Prints the project's cost tables and a cover page through the form's PrintDocument1. Each of the
' five buttons resets the shared page state drIndex and SayfaNo, opens page setup on
' PrintDocument1, and then either previews or prints directly. PrintPage chooses what to draw from
' TabControl1.SelectedIndex, not from which button was pressed. BeginPrint and EndPrint reset the
' same two fields around every print run and switch AppWorking on and off. On the grid tabs,
' drIndex carries the last printed row index from one PrintPage call to the next, so each page
' resumes after it, while SayfaNo numbers the page header.
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens page setup and then an on-screen preview of PrintDocument1. drIndex and SayfaNo are
    ''' reset here as well as in BeginPrint, so the page state is clean before the first render
    ''' starts. Which table or page appears is decided in PrintPage by the selected tab.
    ''' </summary>
    Private Sub KabaPrintPreview_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaPrintPreview_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            ' PageSetupDialog edits PrintDocument1's DefaultPageSettings, which PrintPage reads
            ' for margins, paper size and orientation, so the document is assigned before
            ' ShowDialog.
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.Document = PrintDocument1
            ' The preview dialog drives PrintDocument1 through BeginPrint, then PrintPage once per
            ' page until HasMorePages is false, then EndPrint.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            ' Exceptions here are only written to the debug log, as a marker line followed by
            ' source, stack trace and message; nothing is shown to the user.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the other preview button; the output still follows TabControl1.SelectedIndex,
    ''' so the cover page appears only when tab 4 is selected.
    ''' </summary>
    Private Sub KapakPrintPreview_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KapakPrintPreview_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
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
    ''' Prints straight to the printer after page setup, with no preview; the row and page state is
    ''' reset the same way as in the preview handlers.
    ''' </summary>
    Private Sub IncePrint_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncePrint_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            ' Prints without a preview, to the printer in PrintDocument1's settings. Mono's preview
            ' leaves its preview controller on PrintDocument1; a plain one takes its place.
            If PrintDocument1.PrintController.IsPreview Then PrintDocument1.PrintController = New Printing.StandardPrintController
            ' Print raises BeginPrint, then PrintPage until a page reports HasMorePages false,
            ' then EndPrint.
            PrintDocument1.Print()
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
    ''' Direct print with the same sequence as IncePrint_But_Click; the table printed depends on the
    ''' selected tab, not on this button.
    ''' </summary>
    Private Sub KabaPrint_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaPrint_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            ' The controller is replaced under the same condition as in IncePrint_But_Click before
            ' printing.
            If PrintDocument1.PrintController.IsPreview Then PrintDocument1.PrintController = New Printing.StandardPrintController
            PrintDocument1.Print()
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
    ''' Direct print of whatever the selected tab yields; for the cover page, tab 4 must be
    ''' selected.
    ''' </summary>
    Private Sub KapakPrint_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KapakPrint_But.Click
        Try
            SetDefaultPageSetupTOPrintDocument1()
            drIndex = 0
            SayfaNo = 1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
            If PrintDocument1.PrintController.IsPreview Then PrintDocument1.PrintController = New Printing.StandardPrintController
            PrintDocument1.Print()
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
    ''' Fires at the start of every print or preview run. Resetting drIndex and SayfaNo here makes a
    ''' later run of the same document, such as printing from inside the preview, start again at row
    ''' 0 and page 1.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        drIndex = 0
        SayfaNo = 1
        AppWorking(True)
    End Sub
    ''' <summary>
    ''' Runs after the last page, including when PrintPage stopped early; the state is reset and
    ''' AppWorking(False) undoes the call made in BeginPrint.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        drIndex = 0
        SayfaNo = 1
        AppWorking(False)

    End Sub
    ''' <summary>
    ''' Draws one page per call. For tabs 2 and 3 it draws a header with the page number, then the
    ''' titles of the columns accepted by the Ince or Kaba column check, then grid rows after
    ''' drIndex until the bottom margin is reached, and asks for another page while rows remain. For
    ''' tab 4 it draws the checked cover fields on a single page. Any other tab yields an empty
    ''' page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim I As Int32
            Dim TX_Brush As System.Drawing.Brush
            TX_Brush = Brushes.Black
            Dim TX_Font As Font
            Dim TX_BoldFont As Font = Nothing
            Dim TX_string As String
            Dim X_Pos As Int32
            Dim Y_Pos As Int32
            ' Tab 2 prints the MGrid1 table, filtered by IsInIncePrintCols_Check, with the ID
            ' column as the bold-row key.
            If TabControl1.SelectedIndex = 2 Then
                Dim Col As DataGridViewColumn
                Dim Row As DataGridViewRow
                Dim G_Grid As DataGridView
                G_Grid = MGrid1
                ' Positions start at the page margins from DefaultPageSettings. Each text is drawn
                ' one font height below Y_Pos, and Y_Pos then grows by that height, so it ends at
                ' the top of the text just drawn.
                Y_Pos = PrintDocument1.DefaultPageSettings.Margins.Top
                X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                TX_Font = New Font("Arial", 6, FontStyle.Italic)
                ' SayfaNo appears in the header, so the previous call must already have
                ' incremented it for this page.
                TX_string = "Proje Adı : " & MyProje.Name & ". İnce İnşaat Maliyet Tablosu.     Sayfa : " & SayfaNo
                ' The header's left edge comes from this string's measured width, so the header
                ' ends at the right margin.
                X_Pos = e.MarginBounds.Right - CInt(e.Graphics.MeasureString(TX_string, TX_Font).Width)
                e.Graphics.DrawString(TX_string, TX_Font, Brushes.Brown, X_Pos, Y_Pos + TX_Font.Height)
                Y_Pos += TX_Font.Height
                '--------------------------------------------
                'Get Column Name
                X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                ' In the header row, only columns accepted by IsInIncePrintCols_Check are printed,
                ' in grid column order. The row loop uses the same filter and spacing, so the
                ' titles line up with the values.
                For Each Col In G_Grid.Columns
                    If IsInIncePrintCols_Check(Col.HeaderText) = True Then
                        ' The italic title font, or the previous bold font, is released before
                        ' each new one is made. The last bold font survives the loop and is handed
                        ' to TX_BoldFont.
                        TX_Font.Dispose()
                        TX_Font = New Font("Arial", 6, FontStyle.Bold)
                        TX_string = Col.HeaderText
                        e.Graphics.DrawString(TX_string, TX_Font, Brushes.Navy, X_Pos, Y_Pos + TX_Font.Height)
                        ' Each printed column advances by its grid width plus a tenth. Col.Width /
                        ' 10 is floating division, so the sum is rounded when stored in the Int32.
                        ' Example: a width of 100 gives 110, and a width of 105 gives 115.5,
                        ' stored as 116.
                        X_Pos += (Col.Width + Col.Width / 10)
                    End If
                Next
                Y_Pos += TX_Font.Height
                ' Keeps the header font referenced, so it is disposed either when the first bold
                ' row replaces it or after the row loop.
                TX_BoldFont = TX_Font
                '--------------------------------------------
                'Get Row Data
                X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                ' Row loop: drIndex holds the index of the last row printed on earlier pages, and
                ' rows at or below it are skipped.
                For Each Row In G_Grid.Rows
                    ' A value of 0 marks a fresh start and is turned into -1, so row 0 passes the
                    ' Index > drIndex test. Example: after page 1 ends on row 29, drIndex is 29
                    ' and page 2 begins with row 30.
                    If drIndex = 0 Then
                        drIndex = -1
                    End If
                    If Row.Index > drIndex Then
                        ' The bottom test is made before a row is drawn, so the last row on a page
                        ' can extend below the bottom margin by up to one line.
                        If Y_Pos < e.MarginBounds.Bottom Then
                            For Each Col In G_Grid.Columns
                                If IsInIncePrintCols_Check(Col.HeaderText) = True Then
                                    ' Cell values are drawn as text; the brush is red when the
                                    ' cell's style ForeColor is red and black otherwise.
                                    TX_string = Row.Cells(Col.Index).Value
                                    ' Row text uses the row's default cell style font, so its size
                                    ' follows the grid's row style rather than the 6 pt header
                                    ' font.
                                    TX_Font = Row.DefaultCellStyle.Font
                                    If Row.Cells(Col.Index).Style.ForeColor = Color.Red Then
                                        TX_Brush = Brushes.Red
                                    Else
                                        TX_Brush = Brushes.Black
                                    End If
                                    ' Rows whose ID is strictly between -700 and 0 are printed
                                    ' bold. Example: ID -5 is bold, while ID -700 and ID 0 are
                                    ' not. The bold font is rebuilt from the row font for each
                                    ' such cell, and the previous bold font is disposed first.
                                    If Row.Cells("ID").Value < 0 And Row.Cells("ID").Value > -700 Then
                                        If TX_BoldFont IsNot Nothing Then TX_BoldFont.Dispose()
                                        TX_BoldFont = New Font(TX_Font, FontStyle.Bold)
                                        TX_Font = TX_BoldFont
                                    End If
                                    e.Graphics.DrawString(TX_string, TX_Font, TX_Brush, X_Pos, Y_Pos + TX_Font.Height)
                                    ' Same advance as in the header, so each value sits under its
                                    ' column title.
                                    X_Pos += (Col.Width + Col.Width / 10)
                                End If
                            Next
                            ' The row advance uses the last font drawn, which is the bold one when
                            ' the row was bold.
                            Y_Pos += TX_Font.Height
                            X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                            ' After each row, a rule runs from the left margin to the paper's full
                            ' width. PaperSize.Height is used when Landscape is set, because
                            ' PaperSize keeps its portrait dimensions.
                            Dim p1 As New Point(X_Pos, Y_Pos)
                            Dim p2 As New Point(IIf(PrintDocument1.DefaultPageSettings.Landscape, PrintDocument1.DefaultPageSettings.PaperSize.Height, PrintDocument1.DefaultPageSettings.PaperSize.Width), Y_Pos)
                            ' Rules alternate by row index: black under even rows and navy under
                            ' odd rows.
                            If Row.Index Mod 2 = 0 Then
                                e.Graphics.DrawLine(Pens.Black, p1, p2)
                            Else
                                e.Graphics.DrawLine(Pens.Navy, p1, p2)
                            End If
                            ' Recording the printed row here is what lets the next PrintPage call
                            ' resume after it.
                            drIndex = Row.Index
                        Else
                            ' The page is full, and the remaining rows wait for the next call.
                            Exit For
                        End If
                    End If
                Next
                If TX_BoldFont IsNot Nothing Then TX_BoldFont.Dispose()
                ' More pages are requested while the last printed row is not the grid's last.
                ' Example: with 50 rows and drIndex 29, HasMorePages is True and SayfaNo becomes 2
                ' for the next header; drIndex 49 ends the job.
                If drIndex < G_Grid.Rows.Count - 1 Then
                    e.HasMorePages = True
                    Y_Pos = PrintDocument1.DefaultPageSettings.Margins.Top
                    SayfaNo += 1
                Else
                    e.HasMorePages = False
                End If
            ElseIf TabControl1.SelectedIndex = 3 Then
                Dim Col As DataGridViewColumn
                Dim Row As DataGridViewRow
                Dim G_Grid As DataGridView
                G_Grid = MGrid2
                Y_Pos = PrintDocument1.DefaultPageSettings.Margins.Top
                X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                TX_Font = New Font("Arial", 6, FontStyle.Italic)
                TX_string = "Proje Adı : " & MyProje.Name & ". Kaba İnşaat Maliyet Tablosu.     Sayfa : " & SayfaNo
                ' Right-aligned at the margin, as in the tab 2 header.
                X_Pos = e.MarginBounds.Right - CInt(e.Graphics.MeasureString(TX_string, TX_Font).Width)
                e.Graphics.DrawString(TX_string, TX_Font, Brushes.Brown, X_Pos, Y_Pos + TX_Font.Height)
                Y_Pos += TX_Font.Height
                '--------------------------------------------
                'Get Column Name
                X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                For Each Col In G_Grid.Columns
                    If IsInKabaPrintCols_Check(Col.HeaderText) = True Then
                        TX_Font.Dispose()
                        TX_Font = New Font("Arial", 6, FontStyle.Bold)
                        TX_string = Col.HeaderText
                        e.Graphics.DrawString(TX_string, TX_Font, Brushes.Navy, X_Pos, Y_Pos + TX_Font.Height)
                        X_Pos += (Col.Width + Col.Width / 10)
                    End If
                Next
                Y_Pos += TX_Font.Height
                TX_BoldFont = TX_Font
                '--------------------------------------------
                'Get Row Data
                X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                For Each Row In G_Grid.Rows
                    If drIndex = 0 Then
                        drIndex = -1
                    End If
                    If Row.Index > drIndex Then
                        If Y_Pos < e.MarginBounds.Bottom Then
                            For Each Col In G_Grid.Columns
                                If IsInKabaPrintCols_Check(Col.HeaderText) = True Then
                                    TX_string = Row.Cells(Col.Index).Value
                                    TX_Font = Row.DefaultCellStyle.Font
                                    If Row.Cells(Col.Index).Style.ForeColor = Color.Red Then
                                        TX_Brush = Brushes.Red
                                    Else
                                        TX_Brush = Brushes.Black
                                    End If
                                    ' The bold rule here tests ID1, with values strictly between
                                    ' -700 and 0.
                                    If Row.Cells("ID1").Value < 0 And Row.Cells("ID1").Value > -700 Then
                                        If TX_BoldFont IsNot Nothing Then TX_BoldFont.Dispose()
                                        TX_BoldFont = New Font(TX_Font, FontStyle.Bold)
                                        TX_Font = TX_BoldFont
                                    End If
                                    e.Graphics.DrawString(TX_string, TX_Font, TX_Brush, X_Pos, Y_Pos + TX_Font.Height)
                                    X_Pos += (Col.Width + Col.Width / 10)
                                End If
                            Next
                            Y_Pos += TX_Font.Height
                            X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                            Dim p1 As New Point(X_Pos, Y_Pos)
                            Dim p2 As New Point(IIf(PrintDocument1.DefaultPageSettings.Landscape, PrintDocument1.DefaultPageSettings.PaperSize.Height, PrintDocument1.DefaultPageSettings.PaperSize.Width), Y_Pos)
                            If Row.Index Mod 2 = 0 Then
                                e.Graphics.DrawLine(Pens.Black, p1, p2)
                            Else
                                e.Graphics.DrawLine(Pens.Navy, p1, p2)
                            End If
                            drIndex = Row.Index
                        Else
                            Exit For
                        End If
                    End If
                Next
                If TX_BoldFont IsNot Nothing Then TX_BoldFont.Dispose()
                ' Same paging rule as tab 2, based on MGrid2's row count.
                If drIndex < G_Grid.Rows.Count - 1 Then
                    e.HasMorePages = True
                    Y_Pos = PrintDocument1.DefaultPageSettings.Margins.Top
                    SayfaNo += 1
                Else
                    e.HasMorePages = False
                End If
            ElseIf TabControl1.SelectedIndex = 4 Then
                ' TatirU is the line advance in page units. Example: with entries 0 and 2 checked,
                ' the lines are drawn at top margin + 20 and top margin + 50.
                Dim TatirU As Int32 = 30
                Y_Pos = PrintDocument1.DefaultPageSettings.Margins.Top
                X_Pos = PrintDocument1.DefaultPageSettings.Margins.Left
                For I = 0 To KapakList.CheckedIndices.Count - 1
                    ' The case number is the item's position in KapakList, so the list's item
                    ' order must match these cases; indices above 16 draw nothing.
                    Select Case KapakList.CheckedIndices(I)
                        Case 0
                            TX_string = "Proje Adı : " & MyProje.Name
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 1
                            TX_string = "Şirket Adı : " & MyProje.SirketAdi
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 2
                            TX_string = "Tarih : " & MyProje.Tarih.ToString
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 3
                            TX_string = "Ada Parsel : " & MyProje.AdaParsel
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 4
                            TX_string = "Ruhsat No : " & MyProje.RuhsatNo
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 5
                            TX_string = "Mevkii : " & MyProje.Mevkii
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 6
                            TX_string = "Dönüm : " & MyProje.Donum
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 7
                            TX_string = "Şantiye Şefi : " & MyProje.SantiyeSefi
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 8
                            TX_string = "Toplam Blok Adet : " & MyProje.ToplamBlokAdet
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 9
                            TX_string = "Toplam Daire Adet : " & MyProje.ToplamDaireAdet
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 10
                            TX_string = "Toplam Kat Adet : " & MyProje.ToplamKatAdet
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 11
                            TX_string = "Toplam Oda Adet : " & MyProje.ToplamOdaAdet
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 12
                            TX_string = "Toplam İnce İş Kalem Adet : " & MyProje.InceIsKalemAdet
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 13
                            TX_string = "Toplam Kaba İş Kalem Adet : " & MyProje.KabaIsKalemAdet
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        ' Cases 14 to 16 each draw four lines: the total in the two currencies
                        ' named by Kur1Label and Kur2Label, then both again with KDV. Each of
                        ' these cases advances Y_Pos by four steps.
                        Case 14
                            TX_string = "Toplam İnce İnşaat Fiyat : " & MyProje.InceInsFiyatKur1 & " " & Kur1Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam İnce İnşaat Fiyat : " & MyProje.InceInsFiyatKur2 & " " & Kur2Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam İnce İnşaat Fiyat(KDV) : " & MyProje.InceInsFiyatKur1KDV & " " & Kur1Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam İnce İnşaat Fiyat(KDV) : " & MyProje.InceInsFiyatKur2KDV & " " & Kur2Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 15
                            TX_string = "Toplam Kaba İnşaat Fiyat : " & MyProje.KabaInsFiyatKur1 & " " & Kur1Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam Kaba İnşaat Fiyat : " & MyProje.KabaInsFiyatKur2 & " " & Kur2Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam Kaba İnşaat Fiyat(KDV) : " & MyProje.KabaInsFiyatKur1KDV & " " & Kur1Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam Kaba İnşaat Fiyat(KDV) : " & MyProje.KabaInsFiyatKur2KDV & " " & Kur2Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                        Case 16
                            TX_string = "Toplam İnşaat Fiyat : " & MyProje.TopInsFiyatKur1 & " " & Kur1Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam İnşaat Fiyat : " & MyProje.TopInsFiyatKur2 & " " & Kur2Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam İnşaat Fiyat(KDV) : " & MyProje.TopInsFiyatKur1KDV & " " & Kur1Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                            TX_string = "Toplam İnşaat Fiyat(KDV) : " & MyProje.TopInsFiyatKur2KDV & " " & Kur2Label.Text
                            TX_Font = New Font("Arial", 16, FontStyle.Regular)
                            e.Graphics.DrawString(TX_string, TX_Font, Brushes.Black, X_Pos, Y_Pos + 20)
                            Y_Pos += TatirU
                    End Select
                Next
            End If
        Catch ex As Exception
            ' An exception stops printing after the current page, because HasMorePages is only set
            ' after the rows are drawn and stays false. The details go to the debug log and the
            ' message is shown to the user.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
            ' Unlike the button handlers, a print error here is also shown to the user in a
            ' message box titled Yazdırma.
            MessageBox.Show(ex.Message, "Yazdırma", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
