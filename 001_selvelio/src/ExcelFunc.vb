Imports Excel = Microsoft.Office.Interop.Excel

Module ExcelFunc

    ' Opens the grids in a new Excel workbook, one worksheet per grid named by position from TabNames:
    ' the column headers in the first row, the cell values below.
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
                For c As Integer = 0 To Grids(i).Columns.Count - 1
                    xlSheet.Cells(1, c + 1).Value = Grids(i).Columns(c).HeaderText
                    For r As Integer = 0 To Grids(i).Rows.Count - 1
                        xlSheet.Cells(r + 2, c + 1).Value = Grids(i).Rows(r).Cells(c).Value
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
