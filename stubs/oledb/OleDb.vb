' Stand-in for the Jet/Access OLE DB provider, which Mono does not have: the System.Data.OleDb
' classes and members that Prueba calls, handing the work on to SQLite through Mono.Data.Sqlite.
' The Data Source file is an SQLite database; when it does not exist, it is made from the .sql file
' of the same name beside it. The Jet dialect of the SQL is translated here: SELECT TOP n becomes
' LIMIT n, and each ? and each bare name in an INSERT's values(...) is a parameter, bound by
' position in the order the parameters were added.
Namespace System.Data.OleDb

Public Class OleDbConnection
    Implements IDisposable

    Friend ReadOnly Sqlite As Mono.Data.Sqlite.SqliteConnection
    Private ReadOnly dataSource As String

    Public Sub New(connectionString As String)
        Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
        dataSource = CStr(builder("Data Source"))
        Sqlite = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & dataSource)
    End Sub

    Public Sub Open()
        Dim schema As String = Nothing
        If Not IO.File.Exists(dataSource) Then schema = IO.File.ReadAllText(IO.Path.ChangeExtension(dataSource, ".sql"))
        Sqlite.Open()
        If schema IsNot Nothing Then
            Using create As New Mono.Data.Sqlite.SqliteCommand(schema, Sqlite)
                create.ExecuteNonQuery()
            End Using
        End If
    End Sub

    Public Sub Close()
        Sqlite.Close()
    End Sub

    Public Function CreateCommand() As OleDbCommand
        Return New OleDbCommand("", Me)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Sqlite.Dispose()
    End Sub
End Class

Public Class OleDbCommand
    Public Property CommandText As String
    Public ReadOnly Property Parameters As New OleDbParameterCollection()
    Private ReadOnly connection As OleDbConnection

    Public Sub New(cmdText As String, connection As OleDbConnection)
        CommandText = cmdText
        Me.connection = connection
    End Sub

    ''' <summary>The command in SQLite's dialect, with the parameters bound by position.</summary>
    Friend Function Sqlite() As Mono.Data.Sqlite.SqliteCommand
        Dim sql As String = CommandText
        Dim top = Text.RegularExpressions.Regex.Match(sql, "^\s*SELECT\s+TOP\s+(\d+)\s", Text.RegularExpressions.RegexOptions.IgnoreCase)
        If top.Success Then sql = "SELECT " & sql.Substring(top.Length) & " LIMIT " & top.Groups(1).Value
        Dim values = Text.RegularExpressions.Regex.Match(sql, "^\s*INSERT\b.*\bvalues\s*\(([^)]*)\)",
                                                        Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
        If values.Success Then
            Dim names = values.Groups(1)
            sql = sql.Substring(0, names.Index) & Text.RegularExpressions.Regex.Replace(names.Value, "[A-Za-z_]\w*", "?") & sql.Substring(names.Index + names.Length)
        End If
        Dim command As New Mono.Data.Sqlite.SqliteCommand(sql, connection.Sqlite)
        For Each value In Parameters.Values
            command.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter() With {.Value = value})
        Next
        Return command
    End Function

    Public Function ExecuteScalar() As Object
        Using command = Sqlite()
            Return command.ExecuteScalar()
        End Using
    End Function

    Public Function ExecuteNonQuery() As Integer
        Using command = Sqlite()
            Return command.ExecuteNonQuery()
        End Using
    End Function

    Public Function ExecuteReader() As OleDbDataReader
        Return New OleDbDataReader(Sqlite().ExecuteReader())
    End Function
End Class

Public Class OleDbParameterCollection
    Friend ReadOnly Values As New Collections.Generic.List(Of Object)

    Public Sub AddWithValue(parameterName As String, value As Object)
        Values.Add(value)
    End Sub
End Class

Public Class OleDbDataReader
    Private ReadOnly reader As Mono.Data.Sqlite.SqliteDataReader

    Friend Sub New(reader As Mono.Data.Sqlite.SqliteDataReader)
        Me.reader = reader
    End Sub

    Public Function Read() As Boolean
        Return reader.Read()
    End Function

    Public ReadOnly Property HasRows As Boolean
        Get
            Return reader.HasRows
        End Get
    End Property

    Default Public ReadOnly Property Item(name As String) As Object
        Get
            Return reader(name)
        End Get
    End Property
End Class

Public Class OleDbDataAdapter
    Private ReadOnly command As OleDbCommand

    Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
        command = New OleDbCommand(selectCommandText, selectConnection)
    End Sub

    Public Function Fill(dataTable As DataTable) As Integer
        Using adapter As New Mono.Data.Sqlite.SqliteDataAdapter(command.Sqlite())
            Return adapter.Fill(dataTable)
        End Using
    End Function
End Class
End Namespace
