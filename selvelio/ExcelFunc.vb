Imports Excel = Microsoft.Office.Interop.Excel

Module ExcelFunc

    ' Opens the grids in a new Excel workbook, one worksheet per grid named by position from TabNames:
    ' the column headers in the first row, the cell values below. Hidden columns (MaliyetForm's ID and
    ' wID) are left out, so the sheet shows the columns the grid shows.
    Public Sub DataGridView2Excel(ByVal Grids() As DataGridView, ByVal TabNames() As String)
        Try
            Dim xlApp As New Excel.Application
            Dim OldSheetCount As Integer = xlApp.SheetsInNewWorkbook
            xlApp.SheetsInNewWorkbook = Grids.Length
            Dim xlBook As Excel.Workbook = xlApp.Workbooks.Add()
            xlApp.SheetsInNewWorkbook = OldSheetCount
            For i As Integer = 0 To Grids.Length - 1
                Dim xlSheet As Excel.Worksheet = xlBook.Worksheets(i + 1)
                xlSheet.Name = TabNames(i)
                Dim x As Integer = 0
                For c As Integer = 0 To Grids(i).Columns.Count - 1
                    If Not Grids(i).Columns(c).Visible Then Continue For
                    x += 1
                    xlSheet.Cells(1, x).Value = Grids(i).Columns(c).HeaderText
                    For r As Integer = 0 To Grids(i).Rows.Count - 1
                        xlSheet.Cells(r + 2, x).Value = Grids(i).Rows(r).Cells(c).Value
                    Next
                Next
            Next
            xlApp.Visible = True
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

End Module
