' Saves and loads the form's router settings as a text file with a fixed layout, and shows or
' hides fields to match the current choices. Save builds one line per field, as a label followed
' by the value, and Eleccion turns each group of check boxes or radio buttons into a single word.
' Leer_p reads the same file back by line index and start column, and its If chains turn each word
' back into a checked control. When Leer_p sets a combo's text or a control's Checked state, the
' TextChanged and CheckedChanged handlers run and call Mostrar, so the visible fields follow the
' loaded values. Valor, NvramSet and Indice build values and "nvram set" lines for the router's
' shell.
Imports System.IO

Namespace WindowsApp1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses in this class, such as the
    ''' ones on CheckBox34 to CheckBox36, can attach to them.
    ''' </summary>
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Each field sits at a fixed line index, counted from 0 like Save's array, and at a fixed
    ''' start column, counted from 1 by Mid, just past its label. Mid takes up to 20 characters and
    ''' Trim strips the spaces. For example, "Username:" is 9 characters, so Mid(line, 10, 20)
    ''' starts at the first character of the value. A value longer than 20 characters comes back cut
    ''' to its first 20.
    ''' </summary>
    Sub Leer_p(sender As Object, e As EventArgs) 'Funcion para leer z inventory
        ' The read runs only when a file is picked. A path that cannot be opened throws inside the
        ' Try, and then no field changes.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' These strings hold the raw words read from the file before they are mapped onto check
        ' boxes and radio buttons.
        Dim Casp, Badp, Mopp, Sshp, Satimep, DHCPp, Clientmodep, Lanportp, Temps, Prelistp, FeaturePageElection, LanStackElection, TxDisableElection, WirelessModeElection, NFDTIMElection, StackElection As String
        Dim Path As String = OpenFileDialog1.FileName

        ' Any exception ends the load at that point and is shown. Fields set before it keep their
        ' new values, and the rest keep their old ones.
        Try
            ComboBox11.Text = Mid(File.ReadLines(Path)(1), 19, 20).Trim
            TextBox48.Text = Mid(File.ReadLines(Path)(2), 10, 20).Trim
            TextBox47.Text = Mid(File.ReadLines(Path)(3), 10, 20).Trim
            ComboBox18.Text = Mid(File.ReadLines(Path)(4), 13, 20).Trim
            TextBox46.Text = Mid(File.ReadLines(Path)(5), 5, 20).Trim
            TextBox45.Text = Mid(File.ReadLines(Path)(6), 5, 20).Trim
            ' The start column is the label's length plus one. "Primary Detection Server IP:" has
            ' 28 characters, so the value starts at column 29.
            TextBox43.Text = Mid(File.ReadLines(Path)(7), 29, 20).Trim
            TextBox42.Text = Mid(File.ReadLines(Path)(8), 28, 20).Trim
            ComboBox17.Text = Mid(File.ReadLines(Path)(9), 17, 20).Trim
            ComboBox16.Text = Mid(File.ReadLines(Path)(10), 23, 20).Trim
            TextBox44.Text = Mid(File.ReadLines(Path)(11), 20, 20).Trim
            TextBox41.Text = Mid(File.ReadLines(Path)(12), 16, 20).Trim
            TextBox40.Text = Mid(File.ReadLines(Path)(13), 13, 20).Trim
            TextBox38.Text = Mid(File.ReadLines(Path)(14), 9, 20).Trim
            TextBox36.Text = Mid(File.ReadLines(Path)(15), 13, 20).Trim
            TextBox37.Text = Mid(File.ReadLines(Path)(16), 13, 20).Trim
            TextBox39.Text = Mid(File.ReadLines(Path)(17), 13, 20).Trim

            ' The words match the pairs that Save passes to Eleccion. Any other word, including an
            ' empty one, leaves both controls as they were. Checking a radio button clears the
            ' other radio buttons in the same container, which is standard WinForms behaviour.
            Prelistp = Mid(File.ReadLines(Path)(18), 32, 20).Trim
            If Prelistp = "Enable" Then
                RadioButton7.Checked = True
            ElseIf Prelistp = "Disable" Then
                RadioButton8.Checked = True
            End If

            WirelessModeElection = Mid(File.ReadLines(Path)(19), 5, 20).Trim
            If WirelessModeElection = "Enable" Then
                CheckBox5.Checked = True
            ElseIf WirelessModeElection = "Disable" Then
                CheckBox6.Checked = True
            End If

            ' Temps, NFDTIMElection and FeaturePageElection are compared without Trim. They match
            ' only when the word ends the line with nothing after it, which is how Save writes
            ' these lines.
            Temps = Mid(File.ReadLines(Path)(20), 27, 20)
            If Temps = "Enable" Then
                CheckBox28.Checked = True
            ElseIf Temps = "Disable" Then
                CheckBox28.Checked = False
            End If
            NFDTIMElection = Mid(File.ReadLines(Path)(21), 19, 20)
            If NFDTIMElection = "Enable" Then
                ' Checking RadioButton9 runs RadioButton9_CheckedChanged, which shows the backup
                ' groups and runs ComboBox12_TextChanged. ComboBox12 is set further down, and its
                ' own change runs that handler again with the loaded backup type.
                RadioButton9.Checked = True
            ElseIf NFDTIMElection = "Disable" Then
                RadioButton10.Checked = True
            End If
            FeaturePageElection = Mid(File.ReadLines(Path)(22), 10, 20)
            If FeaturePageElection = "Enable" Then
                RadioButton11.Checked = True
            ElseIf FeaturePageElection = "Disable" Then
                RadioButton12.Checked = True
            End If

            ComboBox12.Text = Mid(File.ReadLines(Path)(24), 19, 20).Trim
            TextBox27.Text = Mid(File.ReadLines(Path)(25), 10, 20).Trim
            TextBox28.Text = Mid(File.ReadLines(Path)(26), 10, 20).Trim
            ComboBox13.Text = Mid(File.ReadLines(Path)(27), 13, 20).Trim
            TextBox30.Text = Mid(File.ReadLines(Path)(28), 5, 20).Trim
            TextBox32.Text = Mid(File.ReadLines(Path)(29), 5, 20).Trim
            ComboBox14.Text = Mid(File.ReadLines(Path)(30), 17, 20).Trim
            ComboBox15.Text = Mid(File.ReadLines(Path)(31), 23, 20).Trim
            TextBox51.Text = Mid(File.ReadLines(Path)(32), 16, 20).Trim
            TextBox50.Text = Mid(File.ReadLines(Path)(33), 13, 20).Trim
            TextBox49.Text = Mid(File.ReadLines(Path)(34), 9, 20).Trim
            TextBox34.Text = Mid(File.ReadLines(Path)(35), 13, 20).Trim
            TextBox35.Text = Mid(File.ReadLines(Path)(36), 13, 20).Trim
            TextBox52.Text = Mid(File.ReadLines(Path)(37), 13, 20).Trim

            ' Unlike the other pairs, an empty word here clears both radio buttons. When neither
            ' button is checked, Eleccion makes Save write nothing after the label. Reloading that
            ' file then leaves both buttons unchecked.
            StackElection = Mid(File.ReadLines(Path)(38), 32, 20).Trim
            If StackElection = "Enable" Then
                RadioButton13.Checked = True
            ElseIf StackElection = "Disable" Then
                RadioButton14.Checked = True
            ElseIf StackElection = "" Then
                RadioButton13.Checked = False
                RadioButton14.Checked = False
            End If
            LanStackElection = Mid(File.ReadLines(Path)(39), 5, 20).Trim
            If LanStackElection = "Enable" Then
                CheckBox31.Checked = True
            ElseIf LanStackElection = "Disable" Then
                CheckBox32.Checked = True
            End If

            TextBox8.Text = Mid(File.ReadLines(Path)(41), 18, 20).Trim
            TextBox9.Text = Mid(File.ReadLines(Path)(42), 13, 20).Trim
            TextBox10.Text = Mid(File.ReadLines(Path)(43), 9, 20).Trim
            TextBox11.Text = Mid(File.ReadLines(Path)(44), 11, 20).Trim

            ' These words are the ones Save passes to Eleccion for the same four check boxes. A
            ' word with a space, such as "Repeater Bridge", must match exactly after Trim.
            Clientmodep = Mid(File.ReadLines(Path)(46), 15, 20).Trim
            If Clientmodep = "AP" Then
                CheckBox8.Checked = True
            ElseIf Clientmodep = "Client" Then
                CheckBox7.Checked = True
            ElseIf Clientmodep = "Repeater" Then
                CheckBox4.Checked = True
            ElseIf Clientmodep = "Repeater Bridge" Then
                CheckBox9.Checked = True
            End If
            ' "Wireless Network Mode:" has 22 characters, so its value starts at column 23. Each
            ' word maps to the check box that Save pairs with it, so a file holding "NG-Mixed"
            ' checks CheckBox26.
            TxDisableElection = Mid(File.ReadLines(Path)(47), 23, 20).Trim
            If TxDisableElection = "Disable" Then
                CheckBox13.Checked = True
            ElseIf TxDisableElection = "Mixed" Then
                CheckBox12.Checked = True
            ElseIf TxDisableElection = "BG Mixed" Then
                CheckBox11.Checked = True
            ElseIf TxDisableElection = "B-Only" Then
                CheckBox10.Checked = True
            ElseIf TxDisableElection = "G-Only" Then
                CheckBox25.Checked = True
            ElseIf TxDisableElection = "NG-Mixed" Then
                CheckBox26.Checked = True
            ElseIf TxDisableElection = "N-Only" Then
                CheckBox27.Checked = True
            End If

            TextBox6.Text = Mid(File.ReadLines(Path)(48), 14, 20).Trim
            ComboBox1.Text = Mid(File.ReadLines(Path)(49), 18, 20).Trim
            ' Setting ComboBox2.Text runs ComboBox2_TextChanged, which enables the Extension
            ' Channel group only when the text is exactly "40MHz".
            ComboBox2.Text = Mid(File.ReadLines(Path)(50), 15, 20).Trim
            Casp = Mid(File.ReadLines(Path)(51), 16, 20).Trim
            If Casp = "Enable" Then
                CheckBox17.Checked = True
            ElseIf Casp = "Disable" Then
                CheckBox16.Checked = True
            End If
            Badp = Mid(File.ReadLines(Path)(52), 19, 20).Trim
            If Badp = "Upper" Then
                CheckBox15.Checked = True
            ElseIf Badp = "Lower" Then
                CheckBox14.Checked = True
            End If
            ComboBox3.Text = Mid(File.ReadLines(Path)(54), 15, 20).Trim
            Mopp = Mid(File.ReadLines(Path)(55), 16, 20).Trim
            If Mopp = "TKIP" Then
                CheckBox18.Checked = True
            ElseIf Mopp = "AES" Then
                CheckBox19.Checked = True
            ElseIf Mopp = "TKIP+AES" Then
                CheckBox20.Checked = True
            End If
            TextBox7.Text = Mid(File.ReadLines(Path)(56), 22, 20).Trim
            TextBox3.Text = Mid(File.ReadLines(Path)(57), 16, 20).Trim
            TextBox17.Text = Mid(File.ReadLines(Path)(58), 28, 20).Trim
            TextBox18.Text = Mid(File.ReadLines(Path)(59), 25, 20).Trim
            TextBox19.Text = Mid(File.ReadLines(Path)(60), 27, 20).Trim
            TextBox20.Text = Mid(File.ReadLines(Path)(61), 6, 20).Trim
            TextBox21.Text = Mid(File.ReadLines(Path)(62), 6, 20).Trim
            TextBox22.Text = Mid(File.ReadLines(Path)(63), 6, 20).Trim
            TextBox23.Text = Mid(File.ReadLines(Path)(64), 6, 20).Trim
            Satimep = Mid(File.ReadLines(Path)(65), 21, 20).Trim
            If Satimep = "Open" Then
                RadioButton1.Checked = True
            ElseIf Satimep = "Shared Key" Then
                RadioButton2.Checked = True
            End If

            ' The order follows Save, where RadioButton4 stands for "1" and RadioButton3 for "2".
            ' A file holding "2" therefore checks RadioButton3, not RadioButton4.
            DHCPp = Mid(File.ReadLines(Path)(66), 22, 20).Trim
            If DHCPp = "1" Then
                RadioButton4.Checked = True
            ElseIf DHCPp = "2" Then
                RadioButton3.Checked = True
            ElseIf DHCPp = "3" Then
                RadioButton5.Checked = True
            ElseIf DHCPp = "4" Then
                RadioButton6.Checked = True
            End If
            ComboBox10.Text = Mid(File.ReadLines(Path)(67), 12, 20).Trim
            Lanportp = Mid(File.ReadLines(Path)(69), 21, 20).Trim
            If Lanportp = "Enable" Then
                CheckBox21.Checked = True
            ElseIf Lanportp = "Disable" Then
                CheckBox22.Checked = True
            End If

            ComboBox4.Text = Mid(File.ReadLines(Path)(70), 10, 20).Trim
            ComboBox5.Text = Mid(File.ReadLines(Path)(71), 9, 20).Trim
            ComboBox6.Text = Mid(File.ReadLines(Path)(72), 9, 20).Trim
            ComboBox7.Text = Mid(File.ReadLines(Path)(73), 8, 20).Trim
            ComboBox8.Text = Mid(File.ReadLines(Path)(74), 14, 20).Trim
            TextBox24.Text = Mid(File.ReadLines(Path)(75), 13, 20).Trim

            Sshp = Mid(File.ReadLines(Path)(77), 17, 20).Trim
            If Sshp = "Enable" Then
                CheckBox33.Checked = True
            ElseIf Sshp = "Disable" Then
                CheckBox24.Checked = True
            End If
            TextBox13.Text = Mid(File.ReadLines(Path)(78), 23, 20).Trim
        Catch ex As Exception
            MessageBox.Show("No se pudo leer el archivo: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the fields to a file in the layout that Leer_p reads back: each line holds a label
    ''' as wide as the column where Leer_p starts reading, then the value.
    ''' </summary>
    Sub Save(sender As Object, e As EventArgs)
        ' If the dialog is cancelled, nothing is written.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Each array index is the line number that Leer_p reads, so lineas(23) is the backup
        ' header and lineas(24) is the backup type. Labels that are one character short of
        ' Leer_p's column are padded by PadRight. "Tipo de Conexión:" has 17 characters and is
        ' padded to 18, so its value starts at column 19. "Wan Nat:" has 8 characters and is
        ' padded to 9.
        Dim lineas() As String = {
            "[SetUp]",
            "Tipo de Conexión:".PadRight(18) & ComboBox11.Text,
            "Username:" & TextBox48.Text,
            "Password:" & TextBox47.Text,
            "Dial String:" & ComboBox18.Text,
            "APN:" & TextBox46.Text,
            "PIN:" & TextBox45.Text,
            "Primary Detection Server IP:" & TextBox43.Text,
            "Backup Detection Server IP:" & TextBox42.Text,
            "Connection Type:" & ComboBox17.Text,
            "Keep Online Detection:" & ComboBox16.Text,
            "Detection Interval:" & TextBox44.Text,
            "WAN IP address:" & TextBox41.Text,
            "Subnet Mask:" & TextBox40.Text,
            "Gateway:" & TextBox38.Text,
            "Static DNS1:" & TextBox36.Text,
            "Static DNS2:" & TextBox37.Text,
            "Static DNS3:" & TextBox39.Text,
            "Enable Dial Failure to Restart:" & Eleccion(RadioButton7, "Enable", RadioButton8, "Disable"),
            "STP:" & Eleccion(CheckBox5, "Enable", CheckBox6, "Disable"),
            "Assign WAN Port to Switch:" & If(CheckBox28.Checked, "Enable", "Disable"),
            "Dual link option:".PadRight(18) & Eleccion(RadioButton9, "Enable", RadioButton10, "Disable"),
            "Wan Nat:".PadRight(9) & Eleccion(RadioButton11, "Enable", RadioButton12, "Disable"),
            "[Bkup WAN Connection Type]",
            "Tipo de Conexión:".PadRight(18) & ComboBox12.Text,
            "Username:" & TextBox27.Text,
            "Password:" & TextBox28.Text,
            "Dial String:" & ComboBox13.Text,
            "APN:" & TextBox30.Text,
            "PIN:" & TextBox32.Text,
            "Connection Type:" & ComboBox14.Text,
            "Keep Online Detection:" & ComboBox15.Text,
            "WAN IP address:" & TextBox51.Text,
            "Subnet Mask:" & TextBox50.Text,
            "Gateway:" & TextBox49.Text,
            "Static DNS1:" & TextBox34.Text,
            "Static DNS2:" & TextBox35.Text,
            "Static DNS3:" & TextBox52.Text,
            "Enable Dial Failure to Restart:" & Eleccion(RadioButton13, "Enable", RadioButton14, "Disable"),
            "STP:" & Eleccion(CheckBox31, "Enable", CheckBox32, "Disable"),
            "[Network SetUp]",
            "Local IP Address:" & TextBox8.Text,
            "Subnet Mask:" & TextBox9.Text,
            "Gateway:" & TextBox10.Text,
            "Local DNS:" & TextBox11.Text,
            "[Wireless Basic]",
            "Wireless Mode:" & Eleccion(CheckBox8, "AP", CheckBox7, "Client", CheckBox4, "Repeater", CheckBox9, "Repeater Bridge"),
            "Wireless Network Mode:" & Eleccion(CheckBox13, "Disable", CheckBox12, "Mixed", CheckBox11, "BG Mixed", CheckBox10, "B-Only", CheckBox25, "G-Only", CheckBox26, "NG-Mixed", CheckBox27, "N-Only"),
            "Network Name:" & TextBox6.Text,
            "Wireless Channel:" & ComboBox1.Text,
            "Channel Width:" & ComboBox2.Text,
            "SSID Broadcast:" & Eleccion(CheckBox17, "Enable", CheckBox16, "Disable"),
            "Extension Channel:" & Eleccion(CheckBox15, "Upper", CheckBox14, "Lower"),
            "[Wireless Security]",
            "Security mode:" & ComboBox3.Text,
            "WPA Algorithms:" & Eleccion(CheckBox18, "TKIP", CheckBox19, "AES", CheckBox20, "TKIP+AES"),
            "Key Renewal Interval:" & TextBox7.Text,
            "WPA Shared KEY:" & TextBox3.Text,
            "Radius Auth Server Address:" & TextBox17.Text,
            "Radius Auth Server Port:" & TextBox18.Text,
            "Radius Auth Shared Secret:" & TextBox19.Text,
            "KEY1:" & TextBox20.Text,
            "KEY2:" & TextBox21.Text,
            "KEY3:" & TextBox22.Text,
            "KEY4:" & TextBox23.Text,
            "Authentication Type:" & Eleccion(RadioButton1, "Open", RadioButton2, "Shared Key"),
            "Default Transmit Key:" & Eleccion(RadioButton4, "1", RadioButton3, "2", RadioButton5, "3", RadioButton6, "4"),
            "Encryption:" & ComboBox10.Text,
            "[Serial APP]",
            "Serial Applications:" & Eleccion(CheckBox21, "Enable", CheckBox22, "Disable"),
            "Baudrate:" & ComboBox4.Text,
            "Databit:" & ComboBox5.Text,
            "Stopbit:" & ComboBox6.Text,
            "Parity:" & ComboBox7.Text,
            "Flow Control:" & ComboBox8.Text,
            "Listen Port:" & TextBox24.Text,
            "[Keep Alive]",
            "Schedule Reboot:" & Eleccion(CheckBox33, "Enable", CheckBox24, "Disable"),
            "Interval (in seconds):" & TextBox13.Text
        }
        ' WriteAllLines replaces any existing file at that path. It writes UTF-8, and ReadLines
        ' reads UTF-8, so "ó" comes back as a single character and the columns that Mid counts
        ' stay in place.
        File.WriteAllLines(SaveFileDialog1.FileName, lineas)
    End Sub

    ''' <summary>
    ''' Takes pairs of a check box or radio button and a word, and gives the word of the first one
    ''' that is checked, or "" when none is.
    ''' </summary>
    Function Eleccion(ParamArray opciones() As Object) As String
        ' The loop steps by 2 to walk the pairs of control and word. The arguments are Object, so
        ' .Checked is late-bound and works for both CheckBox and RadioButton. For example, with
        ' (RadioButton4,"1",RadioButton3,"2",RadioButton5,"3",RadioButton6,"4") and only
        ' RadioButton3 checked, i=0 fails and i=2 returns "2". If several controls are checked,
        ' the earliest pair wins.
        For i As Integer = 0 To opciones.Length - 1 Step 2
            If opciones(i).Checked Then Return opciones(i + 1)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The value that stands at the combo's selected index, or "" when nothing is selected.
    ''' </summary>
    Function Indice(combo As ComboBox, ParamArray valores() As String) As String
        ' SelectedIndex is -1 when no list item is selected, which includes typed text that
        ' matches no item. valores must have an entry for every item position in the combo. For
        ' example, SelectedIndex 1 with ("a","b","c") returns "b".
        If combo.SelectedIndex < 0 Then Return ""
        Return valores(combo.SelectedIndex)
    End Function

    ''' <summary>
    ''' The value as one argument for the router's shell: quoted when it holds a space.
    ''' </summary>
    Function Valor(texto As String) As String
        ' Only a space triggers the quotes. For example, "My Net" becomes "My Net" wrapped in
        ' double quotes, while "abc" is returned as it is.
        If texto.Contains(" ") Then Return """" & texto & """"
        Return texto
    End Function

    ''' <summary>
    ''' A whole "nvram set KEY=VALUE" line, for the sequences that send a field as it is.
    ''' </summary>
    Function NvramSet(clave As String, texto As String) As String
        ' For example, NvramSet("k", "a b") returns: nvram set k="a b".
        Return "nvram set " & clave & "=" & Valor(texto)
    End Function

    ''' <summary>
    ''' When checked, TextBox4 shows its text in plain form. When unchecked, TextBox4 masks each
    ''' character with "*".
    ''' </summary>
    Private Sub CheckBox34_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox34.CheckedChanged

        If CheckBox34.Checked = True Then

            TextBox4.PasswordChar = ""

        Else

            TextBox4.PasswordChar = "*"

        End If

    End Sub

    ''' <summary>
    ''' This is the same show or hide toggle, applied to TextBox14.
    ''' </summary>
    Private Sub CheckBox35_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox35.CheckedChanged
        If CheckBox35.Checked = True Then

            TextBox14.PasswordChar = ""

        Else

            TextBox14.PasswordChar = "*"

        End If
    End Sub

    ''' <summary>
    ''' This is the same show or hide toggle, applied to TextBox15.
    ''' </summary>
    Private Sub CheckBox36_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox36.CheckedChanged
        If CheckBox36.Checked = True Then

            TextBox15.PasswordChar = ""

        Else

            TextBox15.PasswordChar = "*"

        End If
    End Sub

    ''' <summary>
    ''' The same show or hide toggles for the masked boxes of the SetUp, Bkup WAN and Wireless
    ''' Security pages.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        TextBox47.PasswordChar = If(CheckBox1.Checked, "", "*")
    End Sub

    Private Sub CheckBox23_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox23.CheckedChanged
        TextBox45.PasswordChar = If(CheckBox23.Checked, "", "*")
    End Sub

    Private Sub CheckBox30_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox30.CheckedChanged
        TextBox28.PasswordChar = If(CheckBox30.Checked, "", "*")
    End Sub

    Private Sub CheckBox29_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox29.CheckedChanged
        TextBox32.PasswordChar = If(CheckBox29.Checked, "", "*")
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        TextBox3.PasswordChar = If(CheckBox3.Checked, "", "*")
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        TextBox19.PasswordChar = If(CheckBox2.Checked, "", "*")
    End Sub

    ''' <summary>
    ''' Shows or hides each of the controls, for the choice handlers below. Each runs when the
    ''' user picks and when LEER or Abrir sets the choice.
    ''' </summary>
    Sub Mostrar(visible As Boolean, ParamArray controles() As Control)
        ' Hiding a GroupBox also hides every control inside it, so a handler can pass a whole
        ' group instead of each of its fields.
        For Each control As Control In controles
            control.Visible = visible
        Next
    End Sub

    ''' <summary>
    ''' The Serial App settings are shown while Serial Applications is enabled.
    ''' </summary>
    Private Sub CheckBox21_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox21.CheckedChanged
        Mostrar(CheckBox21.Checked, GroupBox8)
    End Sub

    ''' <summary>
    ''' The fields of the security mode: WPA algorithms and key renewal for the WPA modes, with the
    ''' shared key for the Personal ones and the Radius server for the Enterprise ones; the
    ''' authentication type, transmit key, encryption and keys for WEP; none for Disable.
    ''' </summary>
    Private Sub ComboBox3_TextChanged(sender As Object, e As EventArgs) Handles ComboBox3.TextChanged
        ' Contains is case-sensitive, so only a mode text holding "Personal" or "Enterprise" with
        ' that exact case counts. For example, a text holding "Personal" shows GroupBox7, Label13
        ' and TextBox7 along with the shared key controls, and hides the Radius controls and the
        ' WEP groups. The WEP controls show only when the text is exactly "WEP".
        Dim personal As Boolean = ComboBox3.Text.Contains("Personal")
        Dim enterprise As Boolean = ComboBox3.Text.Contains("Enterprise")
        Mostrar(personal Or enterprise, GroupBox7, Label13, TextBox7)
        Mostrar(personal, Label12, TextBox3, CheckBox3)
        Mostrar(enterprise, Label26, Label27, Label28, TextBox17, TextBox18, TextBox19, CheckBox2)
        Mostrar(ComboBox3.Text = "WEP", GroupBox9, GroupBox10, Label29, ComboBox10, Label30, Label31, Label32, Label33,
                TextBox20, TextBox21, TextBox22, TextBox23)
    End Sub

    ''' <summary>
    ''' The fields of the connection type on the SetUp and SetUp2 pages: STP, WAN Port and Dial
    ''' Failure for every type but Disabled, the WAN address for Static IP, user and password for
    ''' PPPoE, and those with the dial, APN, PIN and detection settings for the mobile types.
    ''' </summary>
    Private Sub ComboBox11_TextChanged(sender As Object, e As EventArgs) Handles ComboBox11.TextChanged
        Dim tipo As String = ComboBox11.Text
        ' The text must equal one of these four strings exactly for the mobile fields to appear.
        Dim movil As Boolean = {"DHCP-4G/5G", "3G Link1", "3G Link2", "DCHP-bkup4G/5G"}.Contains(tipo)
        ' IndexOf gives -1 for text that matches no item and 0 for the first item. Either case
        ' hides GroupBox2, GroupBox14 and GroupBox17, and any later item shows them.
        Mostrar(ComboBox11.Items.IndexOf(tipo) > 0, GroupBox2, GroupBox14, GroupBox17)
        Mostrar(tipo = "Static IP", GroupBox15)
        Mostrar(tipo = "PPPoE" Or movil, Label73, TextBox48, Label72, TextBox47, CheckBox1)
        Mostrar(movil, Label71, ComboBox18, Label70, TextBox46, Label69, TextBox45, CheckBox23, Label68, ComboBox17,
                Label67, ComboBox16, Label66, Label63, TextBox43, Label62, TextBox42, Label65, TextBox44, Label64)
    End Sub

    ''' <summary>
    ''' The backup connection's settings are shown while Dual link option is enabled.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton9.CheckedChanged
        ' RadioButton9's CheckedChanged also fires when it becomes unchecked because RadioButton10
        ' was chosen, which hides the groups. ComboBox12_TextChanged reads RadioButton9.Checked,
        ' so it is run again here. Without that call, the backup type's fields would keep the
        ' visibility they had before the option changed.
        Mostrar(RadioButton9.Checked, GroupBox16, GroupBox20, GroupBox19)
        ComboBox12_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The fields of the backup connection type, as ComboBox11 shows its own, while Dual link
    ''' option is enabled.
    ''' </summary>
    Private Sub ComboBox12_TextChanged(sender As Object, e As EventArgs) Handles ComboBox12.TextChanged
        ' With the option off, tipo is an empty string, which matches none of the cases. That
        ' hides every backup type field, whatever ComboBox12 holds.
        Dim tipo As String = If(RadioButton9.Checked, ComboBox12.Text, "")
        ' Only these three names count as mobile for the backup connection, and they must match
        ' exactly.
        Dim movil As Boolean = {"DHCP-bkup4G/5G", "3G Link1", "3G Link2"}.Contains(tipo)
        Mostrar(tipo = "Static IP", GroupBox18)
        Mostrar(tipo = "PPPoE" Or movil, Label37, TextBox27, Label38, TextBox28, CheckBox30)
        Mostrar(movil, Label40, ComboBox13, Label42, TextBox30, Label45, TextBox32, CheckBox29, Label47, ComboBox14,
                Label48, ComboBox15, Label39)
    End Sub

    ''' <summary>
    ''' Extension Channel can be set only with a 40MHz Channel Width.
    ''' </summary>
    Private Sub ComboBox2_TextChanged(sender As Object, e As EventArgs) Handles ComboBox2.TextChanged
        ' The comparison is exact, so any text other than "40MHz" disables GroupBox6, including
        ' one written with a space.
        GroupBox6.Enabled = ComboBox2.Text = "40MHz"
    End Sub

End Class
End Namespace
