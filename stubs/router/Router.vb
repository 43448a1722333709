' Stand-in for the router: a small console on 127.0.0.1 that logs a user in and answers the
' nvram commands that WindowsApp1 sends, to several connections at once, each on its own thread
' and all on one nvram. It is not the device's firmware.
' Usage: Router PORT NVRAM_FILE PASSWORD
Module Router
    Const Prompt As String = "admin@router:/# "

    Dim nvramFile As String
    Dim nvram As Dictionary(Of String, String)
    ReadOnly nvramLock As New Object

    Sub Main(args() As String)
        nvramFile = args(1)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("router listening on 127.0.0.1:" & args(0))
        LoadNvram()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New Threading.Thread(
                Sub()
                    Using client
                        Try
                            Serve(client.GetStream(), args(2))
                        Catch ex As IOException
                        End Try
                    End Using
                End Sub)
            session.IsBackground = True
            session.Start()
        Loop
    End Sub

    Sub LoadNvram()
        nvram = New Dictionary(Of String, String)
        If Not File.Exists(nvramFile) Then Return
        For Each line As String In File.ReadAllLines(nvramFile)
            Dim eq As Integer = line.IndexOf("="c)
            If eq > 0 Then nvram(line.Substring(0, eq)) = line.Substring(eq + 1)
        Next
    End Sub

    Sub Serve(stream As NetworkStream, password As String)
        Dim reader As New LineReader(stream)
        Dim loggedIn As Boolean = False
        Do While Not loggedIn
            Write(stream, "login: ")
            Dim user As String = reader.ReadLine()
            If user Is Nothing Then Return
            Write(stream, user & vbCrLf & "Password: ")
            Dim pass As String = reader.ReadLine()
            If pass Is Nothing Then Return
            loggedIn = user = "admin" AndAlso pass = password
            Write(stream, vbCrLf & If(loggedIn, Prompt, "Login incorrect" & vbCrLf))
        Loop
        Do
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Return
            Dim output As String
            SyncLock nvramLock
                output = Run(line.Trim())
                If output Is Nothing Then LoadNvram()
            End SyncLock
            If output Is Nothing Then Return
            Write(stream, line & vbCrLf & output & Prompt)
        Loop
    End Sub

    ' The output of one command line, each line ending in CR LF; Nothing for reboot, which
    ' drops what was not committed.
    Function Run(command As String) As String
        Dim words() As String = command.Split(New Char() {" "c}, 3, StringSplitOptions.RemoveEmptyEntries)
        If words.Length = 0 Then Return ""
        If words(0) = "reboot" Then Return Nothing
        If words(0) = "nvram" AndAlso words.Length = 3 AndAlso words(1) = "get" Then
            Dim value As String = ""
            nvram.TryGetValue(words(2), value)
            Return value & vbCrLf
        End If
        If words(0) = "nvram" AndAlso words.Length = 3 AndAlso words(1) = "set" AndAlso words(2).Contains("=") Then
            Dim eq As Integer = words(2).IndexOf("="c)
            Dim value As String = words(2).Substring(eq + 1)
            If value.Length >= 2 AndAlso value.StartsWith("""") AndAlso value.EndsWith("""") Then value = value.Substring(1, value.Length - 2)
            nvram(words(2).Substring(0, eq)) = value
            Return ""
        End If
        If words(0) = "nvram" AndAlso words.Length = 2 AndAlso words(1) = "commit" Then
            Dim lines As New List(Of String)
            For Each pair In nvram
                lines.Add(pair.Key & "=" & pair.Value)
            Next
            File.WriteAllLines(nvramFile, lines)
            Return ""
        End If
        Return "sh: " & words(0) & ": not found" & vbCrLf
    End Function

    Sub Write(stream As NetworkStream, text As String)
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(text)
        stream.Write(bytes, 0, bytes.Length)
    End Sub

    ' Reads lines that end with CR; LF is ignored.
    Class LineReader
        Private ReadOnly stream As NetworkStream
        Private ReadOnly pending As New List(Of Byte)

        Sub New(stream As NetworkStream)
            Me.stream = stream
        End Sub

        Function ReadLine() As String
            Do
                Dim b As Integer = stream.ReadByte()
                If b < 0 Then Return Nothing
                If b = 13 Then
                    Dim line As String = Encoding.UTF8.GetString(pending.ToArray())
                    pending.Clear()
                    Return line
                End If
                If b <> 10 Then pending.Add(CByte(b))
            Loop
        End Function
    End Class
End Module
