''' <summary>
''' The jobs of the Conectar tab that need no router, through the real WindowsApp1.Form1.
''' </summary>
Public Class ConectarTests

    <Fact>
    Public Sub GuardarThenAbrirGivesBackTheFields()
        ' A new GUID name gives each run its own file in the temp folder, and the file is deleted
        ' at the end of the test.
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Ui.Run(Sub()
                   ' One form saves and a second, fresh form opens the file, so every value
                   ' asserted on the second form can only have come from the file.
                   Dim saved As New WindowsApp1.Form1()
                   saved.Show()
                   saved.ComboBox11.Text = "PPPoE"
                   saved.TextBox48.Text = "usuario"
                   saved.TextBox36.Text = "8.8.8.8"
                   saved.CheckBox6.Checked = True
                   saved.CheckBox28.Checked = True
                   saved.RadioButton10.Checked = True
                   saved.RadioButton12.Checked = True
                   saved.TextBox8.Text = "192.168.2.1"
                   saved.CheckBox9.Checked = True
                   saved.CheckBox25.Checked = True
                   saved.TextBox6.Text = "Red Casa"
                   saved.RadioButton2.Checked = True
                   saved.RadioButton6.Checked = True
                   saved.CheckBox20.Checked = True
                   saved.ComboBox7.Text = "Odd"
                   saved.CheckBox33.Checked = True
                   saved.TextBox13.Text = "3600"
                   ' The path is put in both dialogs' FileName before clicking, so the save and
                   ' the later open point at the same file.
                   saved.SaveFileDialog1.FileName = file
                   Ui.Click(saved.Button20)
                   saved.Close()

                   Dim opened As New WindowsApp1.Form1()
                   opened.Show()
                   opened.OpenFileDialog1.FileName = file
                   Ui.Click(opened.Button21)
                   Assert.Equal("PPPoE", opened.ComboBox11.Text)
                   Assert.Equal("usuario", opened.TextBox48.Text)
                   Assert.Equal("8.8.8.8", opened.TextBox36.Text)
                   Assert.True(opened.CheckBox6.Checked)
                   ' CheckBox5 was never checked before saving. Its staying unchecked shows the
                   ' file keeps each box's own state instead of checking them all.
                   Assert.False(opened.CheckBox5.Checked)
                   Assert.True(opened.CheckBox28.Checked)
                   Assert.True(opened.RadioButton10.Checked)
                   Assert.True(opened.RadioButton12.Checked)
                   Assert.Equal("192.168.2.1", opened.TextBox8.Text)
                   Assert.True(opened.CheckBox9.Checked)
                   Assert.True(opened.CheckBox25.Checked)
                   Assert.Equal("Red Casa", opened.TextBox6.Text)
                   Assert.True(opened.RadioButton2.Checked)
                   Assert.True(opened.RadioButton6.Checked)
                   Assert.True(opened.CheckBox20.Checked)
                   ' Odd is the same parity text that LeerSerialApp expects from ser_parity1=2.
                   Assert.Equal("Odd", opened.ComboBox7.Text)
                   Assert.True(opened.CheckBox33.Checked)
                   Assert.Equal("3600", opened.TextBox13.Text)
                   ' A cancelled dialog keeps what was typed since.
                   opened.TextBox48.Text = "editado"
                   Ui.CancelNextDialog = True
                   Ui.Click(opened.Button21)
                   ' The typed text survives, which shows the cancelled open did not reload the
                   ' file.
                   Assert.Equal("editado", opened.TextBox48.Text)
                   ' A file that another program holds cannot be read, and the user is told.
                   Using held As New FileStream(file, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                       Ui.Click(opened.Button21)
                   End Using
                   ' Single fails unless exactly one message is listed, so the save and the open
                   ' before it must not have added any messages.
                   Assert.StartsWith("No se pudo leer el archivo", Ui.Messages.Single())
                   opened.Close()
               End Sub)
        ' The file is deleted only after the forms are done with it, and the held stream was
        ' disposed before this line.
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub PasswordBoxesShowAndHide()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     ' Each pair is a show-password box and the text box it governs. Checking the
                     ' box is expected to clear PasswordChar, and unchecking it is expected to
                     ' mask with *.
                     For Each pair In {Tuple.Create(form.CheckBox34, form.TextBox4), Tuple.Create(form.CheckBox35, form.TextBox14), Tuple.Create(form.CheckBox36, form.TextBox15),
                                     Tuple.Create(form.CheckBox1, form.TextBox47)}
                         pair.Item1.Checked = True
                         Assert.Equal(ControlChars.NullChar, pair.Item2.PasswordChar)
                         pair.Item1.Checked = False
                         Assert.Equal("*"c, pair.Item2.PasswordChar)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub PingOfThisMachineShowsSuccess()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     ' Pinging the loopback address needs no network, so the test expects Success
                     ' on any machine.
                     form.TextBox1.Text = "127.0.0.1"
                     Ui.Click(form.Button10)
                     Ui.WaitForMessage("Success")
                 End Sub)
    End Sub

    <Fact>
    Public Sub TimeOutSetsTheIntervalOfTheFullRead()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     ' A 50 ms Timer17 picks up the new TextBox12 value quickly. TextBox12 is in
                     ' seconds and Timer16's interval is in milliseconds, so 3 is expected to give
                     ' 3000.
                     form.Timer17.Interval = 50
                     form.TextBox12.Text = "3"
                     Ui.PumpUntil(Function() form.Timer16.Interval = 3000)
                     ' Slower, so that each message box is closed before the next tick.
                     form.Timer17.Interval = 300
                     ' Zero is expected to be rejected with a message, not set as an interval.
                     form.TextBox12.Text = "0"
                     Ui.WaitForMessage("El valor debe ser mayor a 0")
                     ' Timer17 is switched off so that no more ticks raise the message after the
                     ' test ends.
                     form.Timer17.Enabled = False
                 End Sub)
    End Sub

    <Fact>
    Public Sub RebootWithoutConnectionAsksToConnect()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     Ui.Click(form.Button19)
                     Ui.WaitForMessage("CONECTAR PARA PODER HACER EL REBOOT")
                 End Sub)
    End Sub

    <Fact>
    Public Sub SignButtonOpensTheHelp()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     Ui.Click(form.Button23)
                     ' Single fails when there is no help form or more than one, so one click must
                     ' open exactly one Form2.
                     Dim help = Application.OpenForms.OfType(Of WindowsApp1.Form2)().Single()
                     Assert.Equal("Ayuda", help.Text)
                     help.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub ConectarWithABadPortShowsTheErrorAndSavesTheIp()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     form.TextBox1.Text = "localhost"
                     ' A port that is not a number is expected to produce one message that quotes
                     ' the text typed.
                     form.TextBox2.Text = "veintitres"
                     Ui.Click(form.Button1)
                     Assert.Contains("veintitres", Ui.Messages.Single())
                     ' Timer1 staying off shows that no login sequence starts after the failed
                     ' connect.
                     Assert.False(form.Timer1.Enabled)
                 End Sub)
        ' A new form that starts with localhost shows the IP was stored even though the connect
        ' failed.
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form) Assert.Equal("localhost", form.TextBox1.Text))
    End Sub
End Class
