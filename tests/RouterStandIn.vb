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

    ''' <summary>
    ''' Opens Form1 and logs in to the stand-in with CONECTAR. Unless the designer's intervals are
    ''' kept, the sequences tick every 100 ms and Timer2 takes in replies every 10 ms.
    ''' </summary>
    Public Function Connect(Optional password As String = "secreto", Optional designerIntervals As Boolean = False) As WindowsApp1.Form1
        Dim form As New WindowsApp1.Form1()
        form.Show()
        If Not designerIntervals Then
            For Each timer In {form.Timer1, form.Timer3, form.Timer4, form.Timer5, form.Timer6, form.Timer7, form.Timer8, form.Timer9,
                               form.Timer10, form.Timer11, form.Timer12, form.Timer13, form.Timer14, form.Timer15, form.Timer16}
                timer.Interval = 100
            Next
            form.Timer2.Interval = 10
            form.Timer17.Enabled = False
        End If
        form.TextBox1.Text = "127.0.0.1"
        form.TextBox2.Text = Port.ToString()
        form.TextBox4.Text = password
        Ui.Click(form.Button1)
        Ui.PumpUntil(Function() Not form.Timer1.Enabled)
        Return form
    End Function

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
