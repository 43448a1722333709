''' <summary>
''' A database of Prueba's own for one test: a new folder made the current directory, holding
''' BD.sql and, once a record is added, BD.mdb made from it.
''' </summary>
Public Class AqlDatabase
    Implements IDisposable

    Private ReadOnly previous As String = Environment.CurrentDirectory
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

    Public Sub New()
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BD.sql"), Path.Combine(folder, "BD.sql"))
        Environment.CurrentDirectory = folder
    End Sub

    Private Function Open() As Mono.Data.Sqlite.SqliteConnection
        Dim exists = File.Exists("BD.mdb")
        Dim connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=BD.mdb")
        connection.Open()
        If Not exists Then
            Using create As New Mono.Data.Sqlite.SqliteCommand(File.ReadAllText("BD.sql"), connection)
                create.ExecuteNonQuery()
            End Using
        End If
        Return connection
    End Function

    ''' <summary>Adds a record as an earlier inspection would have left it.</summary>
    Public Sub Add(id As Integer, codigo As String, nivel As String, status As String)
        Using connection = Open(), insert As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO AQL (ID, codigo, lote, documentacion, nivel, status) VALUES (@id, @codigo, 'L', 'D', @nivel, @status)", connection)
            insert.Parameters.AddWithValue("@id", id)
            insert.Parameters.AddWithValue("@codigo", codigo)
            insert.Parameters.AddWithValue("@nivel", nivel)
            insert.Parameters.AddWithValue("@status", status)
            insert.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Every record, oldest first, each as its six columns in text.</summary>
    Public Function Records() As List(Of String())
        Dim result As New List(Of String())
        Using connection = Open(), query As New Mono.Data.Sqlite.SqliteCommand("SELECT ID, codigo, lote, documentacion, nivel, status FROM AQL ORDER BY ID", connection),
              reader = query.ExecuteReader()
            While reader.Read()
                result.Add(Enumerable.Range(0, 6).Select(Function(i) Convert.ToString(reader(i))).ToArray())
            End While
        End Using
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = previous
        Directory.Delete(folder, True)
    End Sub
End Class
