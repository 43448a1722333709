''' <summary>
''' The jobs of WindowsApp1.Form1 that talk to the router, each against the router stand-in.
''' </summary>
Public Class RouterTests

    ''' <summary>Logs in to a stand-in with this nvram, runs the test on the form and closes both.</summary>
    Private Shared Sub Connected(nvram() As String, test As Action(Of WindowsApp1.Form1))
        Using router As New RouterStandIn(nvram)
            Ui.Run(Sub()
                       Dim form = router.Connect()
                       Try
                           test(form)
                       Finally
                           form.Close()
                       End Try
                   End Sub)
        End Using
    End Sub

    ''' <summary>Clicks LEER and waits for the read to end.</summary>
    Private Shared Sub Read(button As Button)
        Ui.Click(button)
        ' Waiting for the finish message ensures every reply of the read has been applied before
        ' the caller's assertions run.
        Ui.WaitForMessage("Lectura terminada")
    End Sub

    <Fact>
    Public Sub ConectarWithTheRightPasswordShowsConectado()
        Using router As New RouterStandIn("wan_domain=secreto")
            Ui.Run(Sub()
                       ' With designerIntervals set, Connect keeps the designer's timer intervals
                       ' and Timer17, so the login runs at the form's own speeds rather than the
                       ' shortened ones.
                       Dim form = router.Connect("secreto", designerIntervals:=True)
                       ' Exactly one message, CONECTADO, is expected from a good login.
                       Assert.Equal({"CONECTADO"}, Ui.Messages)
                       ' The router's shell prompt is expected to appear in TextBox5 after the
                       ' login.
                       Assert.Contains("admin@router:/# ", form.TextBox5.Text)
                       form.Close()
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ConectarWithAWrongPasswordSaysSo()
        Using router As New RouterStandIn("wan_domain=secreto")
            Ui.Run(Sub()
                       ' A wrong password still lets Connect return once Timer1 stops, and the
                       ' form is closed straight away.
                       router.Connect("otra").Close()
                       Assert.Equal({"Contraseña incorrecta"}, Ui.Messages)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ConectarAgainWhileTheFirstConnectionStaysOpen()
        Using router As New RouterStandIn("wan_domain=secreto")
            Ui.Run(Sub()
                       Dim form = router.Connect("otra")
                       ' Held here, so that the collector does not close the first connection before CONECTAR does.
                       Dim first = GetType(WindowsApp1.Form1).GetField("client", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
                       form.TextBox4.Text = "secreto"
                       ' The second CONECTAR runs on the same form, now with the right password.
                       Ui.Click(form.Button1)
                       Ui.PumpUntil(Function() Not form.Timer1.Enabled)
                       ' The messages of both attempts are expected in order, first the failure,
                       ' then CONECTADO.
                       Assert.Equal({"Contraseña incorrecta", "CONECTADO"}, Ui.Messages)
                       ' KeepAlive keeps first reachable up to this line, which the comment above
                       ' relies on.
                       GC.KeepAlive(first)
                       form.Close()
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ConectarWithNothingListeningShowsTheError()
        Dim port As Integer
        Using router As New RouterStandIn()
            port = router.Port
        End Using
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                                              form.TextBox1.Text = "127.0.0.1"
                                              form.TextBox2.Text = port.ToString()
                                              Ui.Click(form.Button1)
                                              ' The single message is expected to contain refused,
                                              ' the text of the socket error for a refused
                                              ' connection.
                                              Assert.Contains("refused", Ui.Messages.Single())
                                              ' Timer1 staying off shows that the login sequence
                                              ' did not start.
                                              Assert.False(form.Timer1.Enabled)
                                          End Sub)
    End Sub

    <Fact>
    Public Sub LeerNetworkSetUp()
        Connected({"lan_ipaddr=192.168.5.1", "lan_netmask=255.255.255.0", "lan_gateway=192.168.5.254", "sv_localdns=9.9.9.9"},
                  Sub(form)
                      Read(form.Button15)
                      Assert.Equal("192.168.5.1", form.TextBox8.Text)
                      Assert.Equal("255.255.255.0", form.TextBox9.Text)
                      Assert.Equal("192.168.5.254", form.TextBox10.Text)
                      Assert.Equal("9.9.9.9", form.TextBox11.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub LeerWirelessBasicKeepsTheControlOfAMissingKey()
        Connected({"wl0_mode=apsta", "wl0_net_mode=g-only", "wl0_ssid=Red Casa", "wl0_nbw=40", "wl0_closed=1", "wl0_nctrlsb=upper"},
                  Sub(form)
                      ' The nvram has no wl0_channel, so the index set here before the read is
                      ' expected to be unchanged afterwards.
                      form.ComboBox1.SelectedIndex = 3
                      Read(form.Button16)
                      ' wl0_mode=apsta is expected to check CheckBox4, and wl0_net_mode=g-only to
                      ' check CheckBox25.
                      Assert.True(form.CheckBox4.Checked)
                      Assert.True(form.CheckBox25.Checked)
                      Assert.Equal("Red Casa", form.TextBox6.Text)
                      Assert.Equal(3, form.ComboBox1.SelectedIndex)
                      ' wl0_nbw=40 is expected to select index 1 of ComboBox2.
                      Assert.Equal(1, form.ComboBox2.SelectedIndex)
                      Assert.True(form.CheckBox16.Checked)
                      ' wl0_nctrlsb=upper is expected to check CheckBox15. In CargarWirelessBasic,
                      ' CheckBox14 commits lower.
                      Assert.True(form.CheckBox15.Checked)
                  End Sub)
    End Sub

    <Fact>
    Public Sub LeerWan()
        Connected({"wan_proto=pppoe", "wan_ipaddr=10.1.1.2", "wan_dns=1.1.1.1 8.8.8.8 9.9.9.9", "KpOnlineMode=6", "KpOnlineIcmpDest=8.8.4.4", "ppp_restartppp=1",
                   "lan_stp=0", "fullswitch=1", "bkup_wan_proto=dhcp", "bkup_ppp_username=respaldo", "bkup_ppp_restartppp=0"},
                  Sub(form)
                      Read(form.Button17)
                      Assert.Equal(4, form.ComboBox11.SelectedIndex)
                      Assert.Equal("10.1.1.2", form.TextBox41.Text)
                      ' The three space-separated addresses in wan_dns are expected to go, in
                      ' order, to three separate boxes.
                      Assert.Equal({"1.1.1.1", "8.8.8.8", "9.9.9.9"}, {form.TextBox36.Text, form.TextBox37.Text, form.TextBox39.Text})
                      Assert.Equal(2, form.ComboBox16.SelectedIndex)
                      Assert.True(form.RadioButton7.Checked)
                      Assert.True(form.CheckBox6.Checked)
                      Assert.True(form.CheckBox28.Checked)
                      ' bkup_wan_proto=dhcp is expected to select index 2, and the backup PPPoE
                      ' user name is expected in TextBox27.
                      Assert.Equal(2, form.ComboBox12.SelectedIndex)
                      Assert.Equal("respaldo", form.TextBox27.Text)
                      ' bkup_ppp_restartppp=0 is expected to check RadioButton14. CargarWan
                      ' expects RadioButton14 to commit 0.
                      Assert.True(form.RadioButton14.Checked)
                      Assert.Equal("8.8.4.4", form.TextBox43.Text)
                      ' A reply that comes in after its parse step leaves the field as it was.
                      Ui.Messages.Clear()
                      Ui.Click(form.Button17)
                      Ui.PumpUntil(Function() form.ProgressBar2.Value = 18)
                      ' Timer2 is stopped while ProgressBar2 goes from 18 to 21, so replies that
                      ' arrive in that span are taken in only after their parse step has passed.
                      form.Timer2.Enabled = False
                      Ui.PumpUntil(Function() form.ProgressBar2.Value = 21)
                      form.Timer2.Enabled = True
                      Ui.WaitForMessage("Lectura terminada")
                      ' TextBox43 keeps the value from the first read, which shows the late reply
                      ' was not written into it.
                      Assert.Equal("8.8.4.4", form.TextBox43.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub LeerWirelessSecurity()
        Connected({"wl0_security_mode=psk2", "wl0_crypto=aes", "wl0_wpa_psk=clave secreta", "wl0_authmode=shared", "wl0_key=3", "wl0_wep_bit=128"},
                  Sub(form)
                      Read(form.Button14)
                      ' wl0_security_mode=psk2 is expected as index 3, and wl0_crypto=aes is
                      ' expected to check CheckBox19.
                      Assert.Equal(3, form.ComboBox3.SelectedIndex)
                      Assert.True(form.CheckBox19.Checked)
                      Assert.Equal("clave secreta", form.TextBox3.Text)
                      Assert.True(form.RadioButton2.Checked)
                      Assert.True(form.RadioButton5.Checked)
                      ' wl0_key=3 is expected to check RadioButton5, and wl0_wep_bit=128 to select
                      ' index 1 of ComboBox10.
                      Assert.Equal(1, form.ComboBox10.SelectedIndex)
                      ' After the read, the WPA group and passphrase box go in the first list, and
                      ' the enterprise and WEP fields go in the second. Loading psk2 thus switches
                      ' the fields just as choosing the mode by hand would.
                      Ui.Seen({form.GroupBox7, form.TextBox3}, {form.TextBox17, form.GroupBox9})
                  End Sub)
    End Sub

    <Fact>
    Public Sub LeerSerialApp()
        Connected({"ser_app_en=1", "ser_baudrate1=6", "ser_parity1=2", "ser_tcpsvr_listen_port=4001"},
                  Sub(form)
                      Read(form.Button18)
                      Assert.True(form.CheckBox21.Checked)
                      ' ser_baudrate1=6 is expected to show as the text 9600, and ser_parity1=2 as
                      ' Odd.
                      Assert.Equal("9600", form.ComboBox4.Text)
                      Assert.Equal("Odd", form.ComboBox7.Text)
                      Assert.Equal("4001", form.TextBox24.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub LeerKeepAlive()
        Connected({"schedule_enable=1", "schedule_time=86400"},
                  Sub(form)
                      Read(form.Button24)
                      Assert.True(form.CheckBox33.Checked)
                      ' schedule_enable=1 is expected to check CheckBox33 and leave CheckBox24
                      ' unchecked.
                      Assert.False(form.CheckBox24.Checked)
                      Assert.Equal("86400", form.TextBox13.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub LeerEverythingFillsEveryTab()
        Connected({"wan_proto=static", "bkup_wan_ipaddr=10.2.2.2", "lan_ipaddr=192.168.7.1", "wl0_ssid=Oficina", "wl0_security_mode=wep",
                   "wl0_crypto=tkip", "ser_app_en=1", "ser_baudrate1=10", "schedule_time=7200"},
                  Sub(form)
                      ' Connect turned Timer17 off. It is restarted at 50 ms so that a TextBox12
                      ' value of 0.1 seconds sets Timer16 to 100 ms before the full read starts.
                      form.Timer17.Interval = 50
                      form.Timer17.Enabled = True
                      form.TextBox12.Text = "0.1"
                      Ui.PumpUntil(Function() form.Timer16.Interval = 100)
                      Ui.Click(form.Button26)
                      Ui.WaitForMessage("Completado", 60)
                      Assert.Equal(1, form.ComboBox11.SelectedIndex)
                      Assert.Equal("10.2.2.2", form.TextBox51.Text)
                      Assert.Equal("192.168.7.1", form.TextBox8.Text)
                      Assert.Equal("Oficina", form.TextBox6.Text)
                      ' wl0_security_mode=wep is expected as index 7, and wl0_crypto=tkip is
                      ' expected to check CheckBox18.
                      Assert.Equal(7, form.ComboBox3.SelectedIndex)
                      Assert.True(form.CheckBox18.Checked)
                      Assert.True(form.CheckBox21.Checked)
                      ' ser_baudrate1=10 is expected to show as 115200.
                      Assert.Equal("115200", form.ComboBox4.Text)
                      Assert.Equal("7200", form.TextBox13.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub CambiarContraseña()
        Connected({"wan_domain=secreto"},
                  Sub(form)
                      form.TextBox14.Text = "secreto"
                      form.TextBox15.Text = "nueva"
                      ' The first change uses the current password and is expected to succeed.
                      Ui.Click(form.Button22)
                      Ui.WaitForMessage("Contraseña actualizada")
                      ' Repeating the same change must fail, because the old password no longer
                      ' matches once the first change has gone through.
                      Ui.Click(form.Button22)
                      Ui.WaitForMessage("Contraseña incorrecta")
                      form.TextBox14.Text = "nueva"
                      form.TextBox15.Text = ""
                      ' An empty new password is expected to be refused.
                      Ui.Click(form.Button22)
                      Ui.WaitForMessage("La contraseña no puede ser nula")
                      ' Timer13 is turned off after the last message, before the form closes.
                      form.Timer13.Enabled = False
                  End Sub)
    End Sub

    <Fact>
    Public Sub RebootClosesTheConnection()
        Using router As New RouterStandIn("wan_domain=secreto")
            Ui.Run(Sub()
                       Dim form = router.Connect()
                       Ui.Click(form.Button19)
                       ' The router ends the session: the form's socket reads as closed, with nothing left to read.
                       Dim connection = CType(GetType(WindowsApp1.Form1).GetField("client", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), WindowsApp1.TCPcontroller)
                       ' Poll with SelectRead returns true when data can be read or the connection
                       ' has closed, and it waits up to 5,000,000 microseconds, which is 5
                       ' seconds. Available being 0 leaves a closed connection as the only case.
                       Assert.True(connection.client.Client.Poll(5000000, Net.Sockets.SelectMode.SelectRead))
                       Assert.Equal(0, connection.client.Available)
                       form.Close()
                   End Sub)
            ' After the reboot the router greets a new client.
            Using client As New Net.Sockets.TcpClient("127.0.0.1", router.Port)
                client.ReceiveTimeout = 5000
                ' A VB array declared with upper bound 6 holds seven bytes, the length of "login:
                ' ".
                Dim greeting(6) As Byte
                ' Read can return fewer bytes than asked for. ReceiveTimeout bounds the wait to
                ' 5000 ms.
                client.GetStream().Read(greeting, 0, greeting.Length)
                Assert.Equal("login: ", Text.Encoding.UTF8.GetString(greeting))
            End Using
        End Using
    End Sub
End Class
