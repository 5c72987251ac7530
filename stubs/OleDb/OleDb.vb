' Stand-in for Jet OLE DB 4.0 over SQLite (Mono.Data.Sqlite), as Mono has no OleDb: Database1.mdb is an SQLite file here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        ' Of "Provider=...;Data Source=<dir>\Database1.mdb" only the file counts; like Jet, a missing file is an error.
        Public Sub New(ByVal connectionString As String)
            Dim file = connectionString.Substring(connectionString.IndexOf("Data Source=") + 12).Replace("\", "/")
            Sqlite = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .FailIfMissing = True}.ToString)
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            Return Sqlite.GetSchema(collectionName, restrictionValues)
        End Function
    End Class

    Public Class OleDbCommand
        Private ReadOnly Command As SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Command = New SqliteCommand(cmdText, connection.Sqlite)
            Parameters = New OleDbParameterCollection(Command)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Command.ExecuteNonQuery()
        End Function

        ' Callers leave readers open and stop reading at the row they look for; an unfinished SQLite read keeps the file
        ' locked against every write. So all rows are read here and the statement finished at once.
        Public Function ExecuteReader() As DataTableReader
            Dim rows As New DataTable
            Using rd = Command.ExecuteReader()
                rows.Load(rd)
            End Using
            Return rows.CreateDataReader()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.Command = command
        End Sub

        ' Jet binds "?" by position; Mono.Data.Sqlite rejects the name "?" and binds nameless parameters by position.
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqliteParameter
            AddWithValue = New SqliteParameter With {.Value = value}
            Command.Parameters.Add(AddWithValue)
        End Function
    End Class

    ' Used only by DB_RepairTable and DB_OleDbCommandHelp.
    Public Class OleDbDataAdapter
        Friend ReadOnly Adapter As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Adapter = New SqliteDataAdapter(selectCommandText, selectConnection.Sqlite)
        End Sub

        Public Property UpdateCommand As SqliteCommand
            Get
                Return Adapter.UpdateCommand
            End Get
            Set(ByVal value As SqliteCommand)
                Adapter.UpdateCommand = value
            End Set
        End Property

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Adapter.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Adapter.Update(dataSet, srcTable)
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly Builder As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Builder = New SqliteCommandBuilder(adapter.Adapter)
        End Sub

        Public Function GetDeleteCommand() As SqliteCommand
            Return Builder.GetDeleteCommand()
        End Function

        Public Function GetUpdateCommand() As SqliteCommand
            Return Builder.GetUpdateCommand()
        End Function

        Public Function GetInsertCommand() As SqliteCommand
            Return Builder.GetInsertCommand()
        End Function
    End Class
End Namespace
