''' <summary>
''' The fields that each choice of WindowsApp1.Form1 shows, through the real form.
''' </summary>
Public Class FieldsTests

    <Fact>
    Public Sub SerialEnableShowsTheSerialApp()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     form.CheckBox21.Checked = True
                     ' With serial enabled, GroupBox8 goes in the first list. Below, once serial
                     ' is off, it moves to the second list.
                     Ui.Seen({form.GroupBox8})
                     form.CheckBox21.Checked = False
                     Ui.Seen({}, {form.GroupBox8})
                 End Sub)
    End Sub

    <Fact>
    Public Sub SecurityModeShowsItsFields()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     ' Four control groups are set up here. For each security mode, the groups
                     ' that belong to it go in the first list, and every other group goes in the
                     ' second.
                     Dim wpa As Control() = {form.GroupBox7, form.Label13, form.TextBox7}
                     Dim personal As Control() = {form.Label12, form.TextBox3, form.CheckBox3}
                     Dim enterprise As Control() = {form.Label26, form.Label27, form.Label28, form.TextBox17, form.TextBox18, form.TextBox19, form.CheckBox2}
                     Dim wep As Control() = {form.GroupBox9, form.GroupBox10, form.Label29, form.ComboBox10, form.Label30, form.Label31,
                                             form.Label32, form.Label33, form.TextBox20, form.TextBox21, form.TextBox22, form.TextBox23}
                     ' WPA2 Personal puts the shared WPA group with the passphrase fields.
                     ' Enterprise and WEP are in the second list.
                     form.ComboBox3.Text = "WPA2 Personal"
                     Ui.Seen(wpa.Concat(personal).ToArray(), enterprise.Concat(wep).ToArray())
                     ' WPA Enterprise keeps the shared WPA group and swaps the passphrase fields
                     ' for the three server fields.
                     form.ComboBox3.Text = "WPA Enterprise"
                     Ui.Seen(wpa.Concat(enterprise).ToArray(), personal.Concat(wep).ToArray())
                     ' WEP puts only its own group in the first list, with none of the WPA fields.
                     form.ComboBox3.Text = "WEP"
                     Ui.Seen(wep, wpa.Concat(personal).Concat(enterprise).ToArray())
                     ' Disable leaves the first list empty and puts all four groups in the second.
                     form.ComboBox3.Text = "Disable"
                     Ui.Seen({}, wpa.Concat(personal).Concat(enterprise).Concat(wep).ToArray())
                 End Sub)
    End Sub

    <Fact>
    Public Sub ConnectionTypeShowsItsFields()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     ' The common groups go with every connection type except Disabled. GroupBox15
                     ' goes only with Static IP, and the lists below track it on its own.
                     Dim common As Control() = {form.GroupBox2, form.GroupBox14, form.GroupBox17}
                     Dim user As Control() = {form.Label73, form.TextBox48, form.Label72, form.TextBox47, form.CheckBox1}
                     Dim mobile As Control() = {form.Label71, form.ComboBox18, form.Label70, form.TextBox46, form.Label69, form.TextBox45,
                                                form.CheckBox23, form.Label68, form.ComboBox17, form.Label67, form.ComboBox16, form.Label66,
                                                form.Label63, form.TextBox43, form.Label62, form.TextBox42, form.Label65, form.TextBox44, form.Label64}
                     ' Static IP pairs the common groups with GroupBox15, and neither the user nor
                     ' the mobile fields are in the first list.
                     form.ComboBox11.Text = "Static IP"
                     Ui.Seen(common.Concat({form.GroupBox15}).ToArray(), user.Concat(mobile).ToArray())
                     form.ComboBox11.Text = "PPPoE"
                     Ui.Seen(common.Concat(user).ToArray(), mobile.Concat({form.GroupBox15}).ToArray())
                     ' 3G Link2 puts the mobile fields in the first list on top of the user
                     ' fields, with GroupBox15 in the second.
                     form.ComboBox11.Text = "3G Link2"
                     Ui.Seen(common.Concat(user).Concat(mobile).ToArray(), {form.GroupBox15})
                     form.ComboBox11.Text = "Disabled"
                     Ui.Seen({}, common.Concat(user).Concat(mobile).Concat({form.GroupBox15}).ToArray())
                 End Sub)
    End Sub

    <Fact>
    Public Sub DualLinkShowsTheBackupConnection()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     Dim dual As Control() = {form.GroupBox16, form.GroupBox20, form.GroupBox19}
                     Dim pppoe As Control() = {form.Label37, form.TextBox27, form.Label38, form.TextBox28, form.CheckBox30}
                     Dim mobile As Control() = {form.Label40, form.ComboBox13, form.Label42, form.TextBox30, form.Label45, form.TextBox32,
                                                form.CheckBox29, form.Label47, form.ComboBox14, form.Label48, form.ComboBox15, form.Label39}
                     form.ComboBox12.Text = "PPPoE"
                     ' Choosing PPPoE as the backup type alone leaves the backup groups in the
                     ' second list. They move to the first only after RadioButton9 is checked, so
                     ' both choices are needed.
                     Ui.Seen({}, dual.Concat(pppoe).ToArray())
                     form.RadioButton9.Checked = True
                     Ui.Seen(dual.Concat(pppoe).ToArray(), mobile.Concat({form.GroupBox18}).ToArray())
                     ' DHCP-bkup4G/5G adds the mobile fields to the PPPoE fields. GroupBox18 stays
                     ' in the second list for both backup types.
                     form.ComboBox12.Text = "DHCP-bkup4G/5G"
                     Ui.Seen(dual.Concat(pppoe).Concat(mobile).ToArray(), {form.GroupBox18})
                     ' Checking RadioButton10 puts every backup group, PPPoE and mobile fields
                     ' back in the second list, whichever type was chosen.
                     form.RadioButton10.Checked = True
                     Ui.Seen({}, dual.Concat(pppoe).Concat(mobile).ToArray())
                 End Sub)
    End Sub

    <Fact>
    Public Sub ChannelWidthOf40MHzEnablesTheExtensionChannel()
        Ui.WithForm(Of WindowsApp1.Form1)(Sub(form)
                     ' Enabled is asserted for GroupBox6, not visibility. 40MHz is expected to
                     ' enable the extension channel group and 20MHz to disable it.
                     form.ComboBox2.Text = "40MHz"
                     Assert.True(form.GroupBox6.Enabled)
                     form.ComboBox2.Text = "20MHz"
                     Assert.False(form.GroupBox6.Enabled)
                 End Sub)
    End Sub
End Class
