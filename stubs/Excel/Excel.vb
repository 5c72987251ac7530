' Stand-in for Microsoft Excel interop (Microsoft.Office.Interop.Excel), which can't be had here: it keeps what is written
' and, when shown (Application.Visible = True), writes each worksheet as a tab-separated text file "<sheet name>.txt"
' in the temp folder and prints where on the console.
Imports System.IO

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application
        Public SheetsInNewWorkbook As Integer = 1
        Public ReadOnly Workbooks As New Workbooks(Me)

        Public WriteOnly Property Visible As Boolean
            Set(ByVal value As Boolean)
                ' Setting this to False does nothing in this stub, whereas Excel hides its window.
                If Not value Then Return
                For Each Book As Workbook In Workbooks.Items
                    For Each Sheet As Worksheet In Book.Worksheets.Items
                        Dim FilePath As String = Path.Combine(Path.GetTempPath(), Sheet.Name & ".txt")
                        File.WriteAllText(FilePath, Sheet.ToText())
                        Console.WriteLine("Excel stand-in: worksheet """ & Sheet.Name & """ written to " & FilePath)
                    Next
                Next
            End Set
        End Property
    End Class

    Public Class Workbooks
        Friend ReadOnly Items As New List(Of Workbook)
        Private ReadOnly App As Application

        Friend Sub New(ByVal App As Application)
            Me.App = App
        End Sub

        Public Function Add() As Workbook
            Dim Book As New Workbook
            For i As Integer = 1 To App.SheetsInNewWorkbook
                Book.Worksheets.Items.Add(New Worksheet With {.Name = "Sheet" & i})
            Next
            Items.Add(Book)
            Return Book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Worksheets As New Sheets
    End Class

    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet)

        ''' <summary>
        ''' Only a 1-based number is accepted here, while Excel's Sheets.Item also takes a sheet
        ''' name.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Worksheet
            Get
                Return Items(Index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Name As String
        Private ReadOnly Values As New Dictionary(Of Point, Object)

        Public ReadOnly Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Range
            Get
                Return New Range(Values, New Point(Column, Row))
            End Get
        End Property

        Friend Function ToText() As String
            Dim RowCount As Integer = Values.Keys.Select(Function(p) p.Y).DefaultIfEmpty().Max()
            Dim ColumnCount As Integer = Values.Keys.Select(Function(p) p.X).DefaultIfEmpty().Max()
            Dim Lines As New List(Of String)
            For r As Integer = 1 To RowCount
                Dim Fields As New List(Of String)
                For c As Integer = 1 To ColumnCount
                    Dim v As Object = Nothing
                    Values.TryGetValue(New Point(c, r), v)
                    Fields.Add(Convert.ToString(v))
                Next
                Lines.Add(String.Join(vbTab, Fields))
            Next
            Return String.Join(vbCrLf, Lines)
        End Function
    End Class

    Public Class Range
        Private ReadOnly Values As Dictionary(Of Point, Object)
        Private ReadOnly Cell As Point

        Friend Sub New(ByVal Values As Dictionary(Of Point, Object), ByVal Cell As Point)
            Me.Values = Values
            Me.Cell = Cell
        End Sub

        ''' <summary>
        ''' This stub only lets Value be set, while in Excel interop a Range's Value can also be
        ''' read back.
        ''' </summary>
        Public WriteOnly Property Value As Object
            Set(ByVal v As Object)
                Values(Cell) = v
            End Set
        End Property
    End Class

End Namespace
