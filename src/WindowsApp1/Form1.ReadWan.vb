' Reads a series of WAN, backup-WAN, keep-online and PPP settings from a device one value at a
' time and loads each value into a control on the form. A timer tick handler advances a step
' counter. Each odd step sends an "nvram get <name>" command through client. The even step after
' it searches TextBox5's text for the name and takes the text up to the next "admin@router" as the
' value. Each value is trimmed and then copied into a text box or mapped onto a combo box index, a
' radio button or a pair of check boxes, while ProgressBar2 advances; after the last value the
' handler sends "nvram commit", and on the next tick it stops the timer and resets the counter,
' while any exception stops the timer and tells the user to connect.
Namespace WindowsApp1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick runs exactly one step, chosen by the value of c7 after it is incremented. A
    ''' request and its parse run on consecutive ticks, so the reply must already be in
    ''' TextBox5.Text one timer interval after the send, or the parse step works on whatever text is
    ''' there at that moment. Step 68 sets c7 back to 0, so the next run starts again at step 1.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick

        ' Holds the key that the parse step searches for; the value is expected to follow it in
        ' TextBox5, ending at the next prompt text.
        Dim mivariable As String
        ' The increment comes before the branch test, so the step number compared below is the
        ' number of the step this tick performs.
        c7 = c7 + 1
        Try
            If c7 = 1 Then
                ' Step 1 only sends the request, ending it with a carriage return (Chr(13)); the
                ' reply is read at step 2 on the next tick.
                client.send("nvram get wan_proto" & Chr(13))


            ElseIf c7 = 2 Then
                mivariable = "wan_proto"
                ' The prompt text marks where the value ends: everything between the key and the
                ' next prompt is treated as the value.
                Dim buscamiidb As String = "admin@router"
                ' Worked example: "wan_proto" has 9 characters, so a match at position 40 gives 40
                ' + 9 + 1 = 50, which skips the name and the one character after it. With no
                ' match, IndexOf returns -1 and the sum is -1 + 9 + 1 = 9, which equals the key
                ' length. IndexOf returns the first occurrence in the whole text, so the value
                ' always comes after the earliest appearance of the key. A result above 32767 does
                ' not fit Int16, and the conversion then throws into the Catch block.
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    ' Takes only the text after the key, so the prompt search below finds the
                    ' first prompt that follows the value and not an earlier one. If the key is
                    ' the last text in the box, startindexb is one past the end, the length
                    ' argument becomes -1, and Substring throws into the Catch block.
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    ' The index is relative to texttempb, so it is directly the length of the
                    ' value. If no prompt follows, it is -1, and the Substring call below throws.
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    ' Positions found in the lowercased text are applied to the original text,
                    ' which keeps the value's original case and relies on lowercasing leaving the
                    ' string's length unchanged. For example, with startindexb 50 and endindexb 8,
                    ' the 8 characters starting at position 50 are taken.
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor




                    Dim a As String

                    ' Trim strips the whitespace and line breaks between the key, the value and
                    ' the prompt, so the comparisons below see only the bare value.
                    a = resultb.Trim
                    ' Mapping: disabled 0, static 1, dhcp 2, 4gdhcp 3, pppoe 4, 3g 5, 3glink 6,
                    ' 4gdhcp1 7. The indices must follow the item order of ComboBox11, which is
                    ' not the order of these tests. The comparisons are whole-string, so "4gdhcp"
                    ' and "4gdhcp1" do not collide, and any other value leaves the selection
                    ' unchanged.
                    If a = "disabled" Then ComboBox11.SelectedIndex = 0
                    If a = "dhcp" Then ComboBox11.SelectedIndex = 2
                    If a = "static" Then ComboBox11.SelectedIndex = 1
                    If a = "4gdhcp" Then ComboBox11.SelectedIndex = 3
                    If a = "pppoe" Then ComboBox11.SelectedIndex = 4
                    If a = "3g" Then ComboBox11.SelectedIndex = 5
                    If a = "3glink" Then ComboBox11.SelectedIndex = 6
                    If a = "4gdhcp1" Then ComboBox11.SelectedIndex = 7
                End If
                ' The bar is set whether or not a value was read, so it counts steps done, not
                ' values found.
                ProgressBar2.Value = 3


            ElseIf c7 = 3 Then
                ' Step 3 requests the WAN address; it is parsed on the next tick.
                client.send("nvram get wan_ipaddr" & Chr(13))


            ElseIf c7 = 4 Then

                ' Same parse as step 2; the trimmed value goes unchanged into TextBox41, with no
                ' check that it is an address.
                mivariable = "wan_ipaddr"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox41.Text = resultb.Trim
                End If
                ' The bar rises by about 3 per parsed value across the 33 values and reaches 100
                ' at the last one.
                ProgressBar2.Value = 6
            ElseIf c7 = 5 Then
                ' Step 5 requests the WAN gateway.
                client.send("nvram get wan_gateway" & Chr(13))


            ElseIf c7 = 6 Then

                ' The gateway value goes into TextBox38 in its original case.
                mivariable = "wan_gateway"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox38.Text = resultb.Trim
                End If
                ProgressBar2.Value = 9


            ElseIf c7 = 7 Then
                ' Step 7 requests the WAN netmask.
                client.send("nvram get wan_netmask" & Chr(13))


            ElseIf c7 = 8 Then

                ' The netmask value goes into TextBox40.
                mivariable = "wan_netmask"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox40.Text = resultb.Trim
                End If
                ProgressBar2.Value = 12
            ElseIf c7 = 9 Then
                ' Step 9 requests the DNS list, parsed at step 10.
                client.send("nvram get wan_dns" & Chr(13))


            ElseIf c7 = 10 Then

                ' The value may hold several addresses separated by spaces, and they are spread
                ' over three text boxes below.
                mivariable = "wan_dns"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor


                    Dim a As String
                    a = resultb.Trim
                    ' An empty value skips the split, so TextBox36, TextBox37 and TextBox39 keep
                    ' whatever they held before.
                    If a <> "" Then
                        ' Splits on single spaces: "a b" gives 2 parts, but "a  b" (two spaces)
                        ' gives 3 parts with an empty middle one, which then clears TextBox37.
                        Dim myArray As String() = a.Split(New Char() {" "c})

                        ' Counts of 3, 2 and 1 fill that many boxes from the left, and boxes past
                        ' the count keep their old text. A value with more than 3 parts fills none
                        ' of them.
                        If myArray.LongCount = 3 Then
                            TextBox36.Text = myArray(0)
                            TextBox37.Text = myArray(1)
                            TextBox39.Text = myArray(2)
                        Else
                            If myArray.LongCount = 2 Then
                                TextBox36.Text = myArray(0)
                                TextBox37.Text = myArray(1)
                            Else
                                If myArray.LongCount = 1 Then
                                    TextBox36.Text = myArray(0)
                                End If
                            End If
                        End If

                    End If


                End If
                ProgressBar2.Value = 15
            ElseIf c7 = 11 Then
                ' The command is sent in mixed case; the parse at step 12 still matches because it
                ' searches lowercased text with a lowercase key.
                client.send("nvram get KpOnlineMode" & Chr(13))


            ElseIf c7 = 12 Then

                ' For the keep-online settings the key includes "nvram get ", so it matches that
                ' exact command text and not any bare occurrence of the name. For example, "nvram
                ' get kponlinemode" does not match inside "nvram get bkup_kponlinemode". The +1
                ' then skips one character after the whole command text.
                mivariable = "nvram get kponlinemode"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1
                ' Lowercased copy of the whole text; this step cuts the value from it instead of
                ' from the original, so the value it reads is lowercase.
                Dim textprimerob As String = TextBox5.Text.ToLower
                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = textprimerob.Substring(startindexb, endindexb)  'con esto obtengo el valor


                    Dim a As String
                    a = resultb.Trim
                    ' Codes 1, 2, 6 and 9 map to ComboBox16 indices 0 to 3; any other code leaves
                    ' the selection unchanged.
                    If a = "1" Then ComboBox16.SelectedIndex = 0
                    If a = "2" Then ComboBox16.SelectedIndex = 1
                    If a = "6" Then ComboBox16.SelectedIndex = 2
                    If a = "9" Then ComboBox16.SelectedIndex = 3
                End If
                ProgressBar2.Value = 18
            ElseIf c7 = 13 Then
                ' Step 13 requests the first keep-online destination.
                client.send("nvram get KpOnlineIcmpDest" & Chr(13))


            ElseIf c7 = 14 Then

                mivariable = "nvram get kponlineicmpdest"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1
                Dim textprimerob As String = TextBox5.Text.ToLower
                'si ha encontrado

                If startindexb <= mivariable.Length Then

                Else
                    ' Here the work sits in the Else branch and the Then branch is empty. The
                    ' effect is the same as in the other steps: the value is used only when the
                    ' key was found.
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = textprimerob.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    ' The destination is cut from the lowercased text, so any letters in it appear
                    ' in lowercase in TextBox43.
                    TextBox43.Text = resultb.Trim
                End If
                ProgressBar2.Value = 21
            ElseIf c7 = 15 Then
                client.send("nvram get KpOnlineIcmpSecDest" & Chr(13))


            ElseIf c7 = 16 Then

                ' Same command-prefixed key as step 14; the lowercased value goes into TextBox42.
                mivariable = "nvram get kponlineicmpsecdest"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1
                Dim textprimerob As String = TextBox5.Text.ToLower
                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = textprimerob.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox42.Text = resultb.Trim
                End If
                ProgressBar2.Value = 24
            ElseIf c7 = 17 Then
                client.send("nvram get KpOnlineInterval" & Chr(13))


            ElseIf c7 = 18 Then

                ' The interval text goes into TextBox44 as returned, with no numeric check.
                mivariable = "nvram get kponlineinterval"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1
                Dim textprimerob As String = TextBox5.Text.ToLower
                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = textprimerob.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox44.Text = resultb.Trim
                End If
                ProgressBar2.Value = 27
            ElseIf c7 = 19 Then
                client.send("nvram get wan_conmode" & Chr(13))


            ElseIf c7 = 20 Then

                ' Connection-mode digits "0" to "7" map one-to-one to ComboBox17 indices. Any
                ' other text, such as "8" or "10", leaves the selection unchanged.
                mivariable = "wan_conmode"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String
                    a = resultb.Trim
                    If a = "0" Then ComboBox17.SelectedIndex = 0
                    If a = "1" Then ComboBox17.SelectedIndex = 1
                    If a = "2" Then ComboBox17.SelectedIndex = 2
                    If a = "3" Then ComboBox17.SelectedIndex = 3
                    If a = "4" Then ComboBox17.SelectedIndex = 4
                    If a = "5" Then ComboBox17.SelectedIndex = 5
                    If a = "6" Then ComboBox17.SelectedIndex = 6
                    If a = "7" Then ComboBox17.SelectedIndex = 7
                End If
                ProgressBar2.Value = 30
            ElseIf c7 = 21 Then
                client.send("nvram get ppp_username" & Chr(13))


            ElseIf c7 = 22 Then

                ' The PPP user name keeps its original case, because it is cut from TextBox5.Text
                ' and not from the lowercased copy.
                mivariable = "ppp_username"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox48.Text = resultb.Trim
                End If
                ProgressBar2.Value = 33
            ElseIf c7 = 23 Then
                client.send("nvram get ppp_passwd" & Chr(13))


            ElseIf c7 = 24 Then

                ' The stored PPP password value is copied as text into TextBox47.
                mivariable = "ppp_passwd"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox47.Text = resultb.Trim
                End If
                ProgressBar2.Value = 36
            ElseIf c7 = 25 Then
                client.send("nvram get wan_dial" & Chr(13))


            ElseIf c7 = 26 Then

                ' Dial digits "0" to "4" map to ComboBox18 indices 0 to 4; other values leave it
                ' unchanged.
                mivariable = "wan_dial"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String
                    a = resultb.Trim
                    If a = "0" Then ComboBox18.SelectedIndex = 0
                    If a = "1" Then ComboBox18.SelectedIndex = 1
                    If a = "2" Then ComboBox18.SelectedIndex = 2
                    If a = "3" Then ComboBox18.SelectedIndex = 3
                    If a = "4" Then ComboBox18.SelectedIndex = 4
                End If
                ProgressBar2.Value = 39
            ElseIf c7 = 27 Then
                client.send("nvram get wan_apn" & Chr(13))


            ElseIf c7 = 28 Then

                ' The APN value goes into TextBox46 in its original case.
                mivariable = "wan_apn"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox46.Text = resultb.Trim
                End If
                ProgressBar2.Value = 42
            ElseIf c7 = 29 Then
                client.send("nvram get wan_pin" & Chr(13))


            ElseIf c7 = 30 Then

                ' The PIN value goes into TextBox45.
                mivariable = "wan_pin"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox45.Text = resultb.Trim
                End If
                ProgressBar2.Value = 45
            ElseIf c7 = 31 Then
                client.send("nvram get ppp_restartppp" & Chr(13))


            ElseIf c7 = 32 Then

                ' "0" checks RadioButton8 and "1" checks RadioButton7. Only the matching button is
                ' set to True; neither is set to False here.
                mivariable = "ppp_restartppp"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor



                    Dim a As String

                    a = resultb.Trim
                    If a = "0" Then RadioButton8.Checked = True
                    If a = "1" Then RadioButton7.Checked = True
                End If
                ProgressBar2.Value = 48
            ElseIf c7 = 33 Then
                client.send("nvram get lan_stp" & Chr(13))


            ElseIf c7 = 34 Then

                ' lan_stp drives two check boxes as an opposite pair: "0" clears CheckBox5 and
                ' sets CheckBox6, "1" does the reverse, and any other value leaves both as they
                ' were.
                mivariable = "lan_stp"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String

                    a = resultb.Trim
                    If a = "0" Then
                        CheckBox5.Checked = False
                        CheckBox6.Checked = True
                    End If

                    If a = "1" Then

                        CheckBox5.Checked = True
                        CheckBox6.Checked = False
                    End If
                End If
                ProgressBar2.Value = 50
            ElseIf c7 = 35 Then
                client.send("nvram get dualfailover" & Chr(13))


            ElseIf c7 = 36 Then

                ' "0" checks RadioButton10 and "1" checks RadioButton9; other values change
                ' nothing.
                mivariable = "dualfailover"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String
                    a = resultb.Trim
                    If a = "0" Then RadioButton10.Checked = True
                    If a = "1" Then RadioButton9.Checked = True
                End If
                ProgressBar2.Value = 53
            ElseIf c7 = 37 Then
                client.send("nvram get wan_nat" & Chr(13))


            ElseIf c7 = 38 Then

                ' "0" checks RadioButton12 and "1" checks RadioButton11.
                mivariable = "wan_nat"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String
                    a = resultb.Trim
                    If a = "0" Then RadioButton12.Checked = True
                    If a = "1" Then RadioButton11.Checked = True
                End If
                ProgressBar2.Value = 56
            ElseIf c7 = 39 Then
                client.send("nvram get fullswitch" & Chr(13))


            ElseIf c7 = 40 Then

                ' Unlike the pairs above, a single check box follows the value: "1" sets
                ' CheckBox28 and "0" clears it.
                mivariable = "fullswitch"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String
                    a = resultb.Trim
                    If a = "1" Then CheckBox28.Checked = True
                    If a = "0" Then CheckBox28.Checked = False
                End If
                ProgressBar2.Value = 59
            ElseIf c7 = 41 Then
                ' From here on, the steps repeat the primary settings for the keys with the
                ' "bkup_" prefix.
                client.send("nvram get bkup_wan_proto" & Chr(13))


            ElseIf c7 = 42 Then

                ' The backup key contains "wan_proto", but the search here uses the full prefixed
                ' name, so it matches only text containing "bkup_wan_proto".
                mivariable = "bkup_wan_proto"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor


                    Dim a As String

                    a = resultb.Trim
                    ' This mapping differs from step 2: "4gdhcp1" maps to index 3, and plain
                    ' "4gdhcp" has no entry, so that value leaves ComboBox12 unchanged. Indices 0
                    ' to 2 and 4 to 6 match the primary list.
                    If a = "disabled" Then ComboBox12.SelectedIndex = 0
                    If a = "dhcp" Then ComboBox12.SelectedIndex = 2
                    If a = "static" Then ComboBox12.SelectedIndex = 1
                    If a = "4gdhcp1" Then ComboBox12.SelectedIndex = 3
                    If a = "pppoe" Then ComboBox12.SelectedIndex = 4
                    If a = "3g" Then ComboBox12.SelectedIndex = 5
                    If a = "3glink" Then ComboBox12.SelectedIndex = 6
                End If
                ProgressBar2.Value = 62
            ElseIf c7 = 43 Then
                client.send("nvram get bkup_lan_stp" & Chr(13))


            ElseIf c7 = 44 Then

                ' The backup STP pair works like step 34 but uses CheckBox31 and CheckBox32: "0"
                ' sets CheckBox32 only and "1" sets CheckBox31 only.
                mivariable = "bkup_lan_stp"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor


                    Dim a As String

                    a = resultb.Trim
                    If a = "0" Then
                        CheckBox31.Checked = False
                        CheckBox32.Checked = True
                    End If

                    If a = "1" Then

                        CheckBox32.Checked = False
                        CheckBox31.Checked = True

                    End If
                End If
                ProgressBar2.Value = 65
            ElseIf c7 = 45 Then
                client.send("nvram get bkup_wan_ipaddr" & Chr(13))


            ElseIf c7 = 46 Then

                ' The backup WAN address goes into TextBox51.
                mivariable = "bkup_wan_ipaddr"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox51.Text = resultb.Trim
                End If
                ProgressBar2.Value = 68
            ElseIf c7 = 47 Then
                client.send("nvram get bkup_wan_netmask" & Chr(13))


            ElseIf c7 = 48 Then

                ' The backup netmask goes into TextBox50.
                mivariable = "bkup_wan_netmask"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox50.Text = resultb.Trim
                End If
                ProgressBar2.Value = 71
            ElseIf c7 = 49 Then
                client.send("nvram get bkup_wan_gateway" & Chr(13))


            ElseIf c7 = 50 Then

                ' The backup gateway goes into TextBox49.
                mivariable = "bkup_wan_gateway"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox49.Text = resultb.Trim
                End If
                ProgressBar2.Value = 74
            ElseIf c7 = 51 Then
                client.send("nvram get bkup_wan_dns" & Chr(13))


            ElseIf c7 = 52 Then

                ' The backup DNS list is split the same way as at step 10, but into TextBox34,
                ' TextBox35 and TextBox52.
                mivariable = "bkup_wan_dns"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String
                    a = resultb.Trim

                    If a <> "" Then
                        Dim myArray As String() = a.Split(New Char() {" "c})

                        If myArray.LongCount = 3 Then
                            TextBox34.Text = myArray(0)
                            TextBox35.Text = myArray(1)
                            TextBox52.Text = myArray(2)
                        Else
                            If myArray.LongCount = 2 Then
                                TextBox34.Text = myArray(0)
                                TextBox35.Text = myArray(1)
                            Else
                                If myArray.LongCount = 1 Then
                                    TextBox34.Text = myArray(0)
                                End If
                            End If
                        End If

                    End If
                End If
                ProgressBar2.Value = 77
            ElseIf c7 = 53 Then
                client.send("nvram get bkup_KpOnlineMode" & Chr(13))


            ElseIf c7 = 54 Then

                ' Command-prefixed key, as at step 12; the value is cut from the lowercased copy,
                ' and codes 1, 2, 6 and 9 select ComboBox15 indices 0 to 3.
                mivariable = "nvram get bkup_kponlinemode"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1
                Dim textprimerob As String = TextBox5.Text.ToLower
                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = textprimerob.Substring(startindexb, endindexb)  'con esto obtengo el valor


                    Dim a As String
                    a = resultb.Trim
                    If a = "1" Then ComboBox15.SelectedIndex = 0
                    If a = "2" Then ComboBox15.SelectedIndex = 1
                    If a = "6" Then ComboBox15.SelectedIndex = 2
                    If a = "9" Then ComboBox15.SelectedIndex = 3
                End If
                ProgressBar2.Value = 80
            ElseIf c7 = 55 Then
                client.send("nvram get bkup_ppp_username" & Chr(13))


            ElseIf c7 = 56 Then

                ' The backup user name goes into TextBox27 in its original case.
                mivariable = "bkup_ppp_username"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox27.Text = resultb.Trim
                End If
                ProgressBar2.Value = 83
            ElseIf c7 = 57 Then
                client.send("nvram get bkup_ppp_passwd" & Chr(13))


            ElseIf c7 = 58 Then

                ' The backup password value goes into TextBox28.
                mivariable = "bkup_ppp_passwd"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox28.Text = resultb.Trim
                End If
                ProgressBar2.Value = 86
            ElseIf c7 = 59 Then
                client.send("nvram get bkup_wan_apn" & Chr(13))


            ElseIf c7 = 60 Then

                ' The backup APN goes into TextBox30.
                mivariable = "bkup_wan_apn"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox30.Text = resultb.Trim
                End If
                ProgressBar2.Value = 89
            ElseIf c7 = 61 Then
                client.send("nvram get bkup_wan_pin" & Chr(13))


            ElseIf c7 = 62 Then

                ' The backup PIN goes into TextBox32.
                mivariable = "bkup_wan_pin"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    TextBox32.Text = resultb.Trim
                End If
                ProgressBar2.Value = 92
            ElseIf c7 = 63 Then
                client.send("nvram get bkup_wan_conmode" & Chr(13))


            ElseIf c7 = 64 Then

                ' Backup connection-mode digits "0" to "7" map one-to-one to ComboBox14 indices.
                mivariable = "bkup_wan_conmode"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String
                    a = resultb.Trim
                    If a = "0" Then ComboBox14.SelectedIndex = 0
                    If a = "1" Then ComboBox14.SelectedIndex = 1
                    If a = "2" Then ComboBox14.SelectedIndex = 2
                    If a = "3" Then ComboBox14.SelectedIndex = 3
                    If a = "4" Then ComboBox14.SelectedIndex = 4
                    If a = "5" Then ComboBox14.SelectedIndex = 5
                    If a = "6" Then ComboBox14.SelectedIndex = 6
                    If a = "7" Then ComboBox14.SelectedIndex = 7
                End If
                ProgressBar2.Value = 95
            ElseIf c7 = 65 Then
                client.send("nvram get bkup_ppp_restartppp" & Chr(13))


            ElseIf c7 = 66 Then

                ' "0" checks RadioButton14 and "1" checks RadioButton13.
                mivariable = "bkup_ppp_restartppp"
                Dim buscamiidb As String = "admin@router"
                Dim startindexb As Int16 = TextBox5.Text.ToLower.IndexOf(mivariable) + mivariable.Length + 1

                'si ha encontrado

                If startindexb > mivariable.Length Then
                    Dim endindexb As Int16 = 0
                    Dim texttempb As String = TextBox5.Text.ToLower.Substring(startindexb, TextBox5.Text.Length - startindexb)
                    endindexb = texttempb.IndexOf(buscamiidb)
                    Dim resultb As String
                    resultb = TextBox5.Text.Substring(startindexb, endindexb)  'con esto obtengo el valor

                    Dim a As String
                    a = resultb.Trim
                    If a = "0" Then RadioButton14.Checked = True
                    If a = "1" Then RadioButton13.Checked = True
                End If
                ' This is the last parse step, and it fills the bar completely.
                ProgressBar2.Value = 100
            ElseIf c7 = 67 Then

                ' Step 67 sends the commit command after all the reads; no step parses a reply to
                ' it.
                client.send("nvram commit" & Chr(13))
            ElseIf c7 = 68 Then
                ' The timer is disabled before the modal message box, so no further ticks run
                ' while the box is open. Setting c7 to 0 makes the next enabling of the timer
                ' start again at step 1.
                Timer9.Enabled = False
                c7 = 0
                MessageBox.Show("Lectura terminada")
                ' The bar is cleared only after the user closes the message box.
                ProgressBar2.Value = 0
            End If

        Catch ex As Exception

            ' Any exception in any step ends up here, including parse failures such as a missing
            ' prompt. c7 is not reset, so enabling the timer again resumes at the step after the
            ' one that failed, not at step 1.
            Timer9.Enabled = False

            ' The timer is already disabled at this point, so the modal message appears only once
            ' and no steps run behind it.
            MessageBox.Show("CONECTAR PARA PODER LEER")

        End Try

    End Sub

End Class
End Namespace
