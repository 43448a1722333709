''' <summary>
''' Starts the router stand-in (stubs/router) on a free loopback port with an nvram file that the
''' test writes, and reads back what it committed.
''' </summary>
Public Class RouterStandIn
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly NvramFile As String = Path.GetTempFileName()
    Private ReadOnly router As Process

    Public Sub New(ParamArray nvram() As String)
        File.WriteAllLines(NvramFile, nvram)
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Router.exe")
        router = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {Port} ""{NvramFile}"" ROUTER_PASSWORD") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        router.StandardOutput.ReadLine()
    End Sub

    ''' <summary>The values that the stand-in's last nvram commit wrote.</summary>
    Public Function Committed() As Dictionary(Of String, String)
        Return File.ReadAllLines(NvramFile).ToDictionary(Function(l) l.Substring(0, l.IndexOf("="c)), Function(l) l.Substring(l.IndexOf("="c) + 1))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        router.Kill()
        router.WaitForExit()
        File.Delete(NvramFile)
    End Sub
End Class
