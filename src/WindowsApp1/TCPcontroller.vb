Namespace WindowsApp1
''' <summary>
''' The console connection to the router: a TCP client on host and port, and send for one
''' command line.
''' </summary>
Public Class TCPcontroller
    Public client As System.Net.Sockets.TcpClient

    Public Sub New(host As String, port As Integer)
        client = New System.Net.Sockets.TcpClient(host, port)
    End Sub

    Public Sub send(text As String)
        Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(text)
        client.GetStream.Write(bytes, 0, bytes.Length)
    End Sub
End Class
End Namespace
