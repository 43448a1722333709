''' <summary>
''' The exit buttons of WindowsApp1.Form1 end the program. End ends the whole process, so each
''' click runs in a process of its own: this test assembly started as a program.
''' </summary>
Public Class ExitButtonTests

    ''' <summary>Opens Form1 and clicks the button named in the argument; exits with 1 if the program goes on.</summary>
    <STAThread>
    Public Shared Sub Main(args() As String)
        Dim form As New WindowsApp1.Form1()
        form.Show()
        Ui.Click(CType(form.Controls.Find(args(0), True).Single(), Button))
        Environment.Exit(1)
    End Sub

    <Theory>
    <InlineData("Button2")>
    <InlineData("Button5")>
    <InlineData("Button6")>
    <InlineData("Button7")>
    <InlineData("Button8")>
    <InlineData("Button13")>
    <InlineData("Button27")>
    Public Sub ExitButtonEndsTheProgram(button As String)
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tests.exe")
        Dim program = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {button}") With {.UseShellExecute = False})
        Assert.True(program.WaitForExit(30000))
        Assert.Equal(0, program.ExitCode)
    End Sub
End Class
