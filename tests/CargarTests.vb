''' <summary>
''' CARGAR on each tab of WindowsApp1.Form1 sends the tab's controls to the router stand-in, which
''' commits them as the values that the tab's LEER maps back to the same controls.
''' </summary>
Public Class CargarTests

    ''' <summary>Logs in, lets the test set the tab's controls, clicks CARGAR and gives back the committed nvram.</summary>
    Private Shared Function Upload(fill As Action(Of WindowsApp1.Form1), cargar As Func(Of WindowsApp1.Form1, Button)) As Dictionary(Of String, String)
        Using router As New RouterStandIn("wan_domain=secreto")
            Ui.Run(Sub()
                       Dim form = router.Connect()
                       fill(form)
                       Ui.Click(cargar(form))
                       ' Waiting for this message before closing the form ensures the commit has
                       ' finished before the nvram file is read back.
                       Ui.WaitForMessage("Configuración actualizada")
                       form.Close()
                   End Sub)
            Return router.Committed()
        End Using
    End Function

    <Fact>
    Public Sub CargarWan()
        Dim nvram = Upload(Sub(form)
                               ' Index 4 of ComboBox11 is expected to commit as pppoe. LeerWan
                               ' expects the same index back from wan_proto=pppoe.
                               form.ComboBox11.SelectedIndex = 4
                               form.TextBox41.Text = "10.1.1.2"
                               form.TextBox36.Text = "1.1.1.1"
                               form.TextBox37.Text = "8.8.8.8"
                               form.ComboBox16.SelectedIndex = 2
                               form.RadioButton7.Checked = True
                               form.CheckBox6.Checked = True
                               form.CheckBox28.Checked = True
                               form.ComboBox12.SelectedIndex = 3
                               form.ComboBox13.SelectedIndex = 1
                               form.RadioButton14.Checked = True
                           End Sub, Function(form) form.Button3)
        Assert.Equal("pppoe", nvram("wan_proto"))
        Assert.Equal("10.1.1.2", nvram("wan_ipaddr"))
        Assert.Equal("1.1.1.1 8.8.8.8 ", nvram("wan_dns"))
        Assert.Equal("6", nvram("KpOnlineMode"))
        Assert.Equal("1", nvram("ppp_restartppp"))
        Assert.Equal("0", nvram("lan_stp"))
        Assert.Equal("1", nvram("fullswitch"))
        ' An empty string is expected here, but the key must still be present in the committed
        ' file.
        Assert.Equal("", nvram("wan_conmode"))
        ' ComboBox12 at index 3 is expected to give 4gdhcp1. LeerWan reads bkup_wan_proto=dhcp
        ' back as index 2.
        Assert.Equal("4gdhcp1", nvram("bkup_wan_proto"))
        Assert.Equal("1", nvram("bkup_wan_dial"))
        Assert.Equal("0", nvram("bkup_ppp_restartppp"))
    End Sub

    <Fact>
    Public Sub CargarNetworkSetUp()
        Dim nvram = Upload(Sub(form)
                               form.TextBox8.Text = "192.168.5.1"
                               form.TextBox9.Text = "255.255.0.0"
                               form.TextBox10.Text = "192.168.5.254"
                               form.TextBox11.Text = "9.9.9.9"
                           End Sub, Function(form) form.Button4)
        Assert.Equal("192.168.5.1", nvram("lan_ipaddr"))
        Assert.Equal("255.255.0.0", nvram("lan_netmask"))
        Assert.Equal("192.168.5.254", nvram("lan_gateway"))
        Assert.Equal("9.9.9.9", nvram("sv_localdns"))
    End Sub

    <Fact>
    Public Sub CargarWirelessBasicTakesTheFirstCheckedBox()
        Dim nvram = Upload(Sub(form)
                               ' Three mode boxes are checked at once, yet only one wl0_mode
                               ' value, sta, is expected, so one checked box wins over the others.
                               form.CheckBox7.Checked = True
                               form.CheckBox11.Checked = True
                               form.CheckBox27.Checked = True
                               form.TextBox6.Text = "Red Casa"
                               form.ComboBox1.SelectedIndex = 6
                               form.ComboBox2.SelectedIndex = 2
                               form.CheckBox16.Checked = True
                               form.CheckBox14.Checked = True
                           End Sub, Function(form) form.Button9)
        Assert.Equal("sta", nvram("wl0_mode"))
        Assert.Equal("bg-mixed", nvram("wl0_net_mode"))
        Assert.Equal("Red Casa", nvram("wl0_ssid"))
        Assert.Equal("6", nvram("wl0_channel"))
        ' ComboBox2 at index 2 is expected as Auto. LeerWirelessBasic maps wl0_nbw=40 back to
        ' index 1.
        Assert.Equal("Auto", nvram("wl0_nbw"))
        Assert.Equal("1", nvram("wl0_closed"))
        Assert.Equal("lower", nvram("wl0_nctrlsb"))
    End Sub

    <Fact>
    Public Sub CargarWirelessSecurityQuotesAModeWithASpace()
        Dim nvram = Upload(Sub(form)
                               form.ComboBox3.SelectedIndex = 5
                               form.CheckBox20.Checked = True
                               form.TextBox3.Text = "clave secreta"
                               form.RadioButton2.Checked = True
                               form.RadioButton6.Checked = True
                           End Sub, Function(form) form.Button11)
        ' ComboBox3 at index 5 is expected to commit the two-word value "psk psk2" whole. It must
        ' not be cut at the space.
        Assert.Equal("psk psk2", nvram("wl0_security_mode"))
        Assert.Equal("tkip+aes", nvram("wl0_crypto"))
        Assert.Equal("clave secreta", nvram("wl0_wpa_psk"))
        Assert.Equal("shared", nvram("wl0_authmode"))
        Assert.Equal("4", nvram("wl0_key"))
        ' No WEP width is chosen in this test, so wl0_wep_bit is expected to be present and empty.
        Assert.Equal("", nvram("wl0_wep_bit"))
    End Sub

    <Fact>
    Public Sub CargarSerialApp()
        Dim nvram = Upload(Sub(form)
                               form.CheckBox21.Checked = True
                               form.ComboBox4.SelectedIndex = 9
                               form.ComboBox8.SelectedIndex = 1
                               form.TextBox24.Text = "4001"
                           End Sub, Function(form) form.Button12)
        Assert.Equal("1", nvram("ser_app_en"))
        ' Index 9 of ComboBox4 commits the code 10 rather than a rate. LeerEverythingFillsEveryTab
        ' reads 10 back as 115200, and LeerSerialApp reads 6 as 9600.
        Assert.Equal("10", nvram("ser_baudrate1"))
        Assert.Equal("2", nvram("ser_flowcontrol1"))
        Assert.Equal("4001", nvram("ser_tcpsvr_listen_port"))
    End Sub

    <Fact>
    Public Sub CargarKeepAlive()
        Dim nvram = Upload(Sub(form)
                               form.CheckBox24.Checked = True
                               form.TextBox13.Text = "86400"
                           End Sub, Function(form) form.Button25)
        ' A checked CheckBox24 commits schedule_enable as 0. This is the reverse of LeerKeepAlive,
        ' where schedule_enable=1 leaves CheckBox24 unchecked.
        Assert.Equal("0", nvram("schedule_enable"))
        Assert.Equal("86400", nvram("schedule_time"))
    End Sub

    <Fact>
    Public Sub CargarWithoutConnectionAsksToConnect()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                                              ' Timer12 gets a 10 ms interval, so if the click
                                              ' starts it, it would tick during the wait. The
                                              ' assertion then expects it to be off once the
                                              ' message has appeared.
                                              form.Timer12.Interval = 10
                                              Ui.Click(form.Button3)
                                              Ui.WaitForMessage("CONECTAR PARA PODER CARGAR")
                                              Assert.False(form.Timer12.Enabled)
                                          End Sub)
    End Sub
End Class
