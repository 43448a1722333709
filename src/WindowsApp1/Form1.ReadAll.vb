Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Net

Namespace WindowsApp1
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs one step of the settings read per tick, using the step counter c14. Odd steps send one
    ''' "nvram get" command. The next even step parses that reply out of the console transcript in
    ''' TextBox5 and sets the matching control. The parse reads whatever TextBox5 holds one tick
    ''' after the send, so the reply must have arrived by then. After step 138 the timer stops and
    ''' the counter returns to 0.
    ''' </summary>
    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        ' ret holds the raw slice between the key and the prompt, and retaux holds it trimmed for
        ' comparison.
        Dim nvramwan_proto, ret, retaux As String
        ' The counter is advanced before the Try, so a step that throws is never retried. This
        ' handler resets c14 only at step 138; the Catch leaves it at the failed step.
        c14 = c14 + 1
        ' Any exception in a step ends the whole read through the Catch below. This includes a key
        ' found without a following prompt and a position beyond Short range.
        Try
            ' Exactly one branch runs per tick, chosen by the already advanced c14. Odd values
            ' from 1 to 111 send a command, and the even value after each one parses its reply.
            ' The clear at 113 shifts this pattern, so from 114 to 134 even values send and the
            ' odd value after each one parses. Values 136 to 138 finish the run. A value above 138
            ' matches no branch, so such a tick does nothing.
            If c14 = 1 Then
                ' Chr(13) ends each command line with a carriage return.
                client.send("nvram get wan_proto" & Chr(13))
            ElseIf c14 = 2 Then
                ' takeControl is the text looked up in the lowercased transcript, and here it is
                ' the bare key. It also occurs inside the echo of bkup_wan_proto, but that command
                ' is sent only at step 41. So within this run, the first match at step 2 is still
                ' the echo of the plain command sent one tick earlier.
                Dim takeControl As String = "wan_proto"
                ' takeServer is the prompt that marks where a reply ends. Every parse step uses
                ' this same lowercase text and looks for it in a lowercased copy. If the router
                ' printed a different prompt, each search would return -1. The first step whose
                ' key is found would then throw in the Substring below and end the read.
                Dim takeServer As String = "admin@router"
                ' Positions are Short. A transcript longer than 32767 characters makes the
                ' assignment above Short range throw OverflowException, which is reported by the
                ' Catch like any other failure.
                Dim startpos As Short
                ' relativeendpos is an offset counted from startpos, not from the start of the
                ' transcript. The Substring that cuts the value uses it directly as the length.
                ' endpos turns it back into an absolute position in the box. Both are Short, like
                ' startpos.
                Dim endpos, relativeendpos As Short
                ' The value starts one character past the key so the line end after the echoed
                ' command is skipped, and Trim removes what is left around the value. Example:
                ' "nvram get wan_proto", CR, LF, "static", CR, LF, then the prompt. The key is at
                ' 10, so startpos is 10 + 9 + 1 = 20. The prompt lies 9 characters further on, so
                ' Substring(20, 9) trims to "static".
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                ' A missing key makes IndexOf return -1, so startpos equals takeControl.Length
                ' exactly and this test fails. The controls then keep their current values. A
                ' match at index 0 gives Length + 1 and passes.
                If startpos > takeControl.Length Then
                    ' Positions found in lowercased copies are applied to the original-case
                    ' TextBox5.Text. This relies on ToLower leaving each character at the same
                    ' index, so startpos and relativeendpos must mean the same place in both
                    ' strings.
                    Dim wholetext As String = TextBox5.Text.ToLower
                    ' The lowercased copy is searched, so the prompt matches in any letter case.
                    ' If no prompt follows the key yet, IndexOf gives -1 and the Substring below
                    ' throws, which ends the read through the Catch. If the key is the last text
                    ' in the box, the length passed here is -1 and this Substring throws too.
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    ' The prompt search starts at startpos, so the prompt printed in front of the
                    ' echoed command is never found. The first prompt after the key is the one
                    ' printed once the reply is complete. With startpos 20 and relativeendpos 9,
                    ' endpos is 29, which is the index of the prompt's first character.
                    endpos = startpos + relativeendpos
                    ' The value is cut from the original-case text, so the comparisons below are
                    ' case-sensitive against what the router printed.
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' Trim without arguments removes spaces, carriage returns and line feeds from
                    ' both ends, so retaux holds only the value. The chain below uses exact,
                    ' case-sensitive equality. A reply of "Static" or "DHCP" therefore matches no
                    ' branch, and ComboBox11 keeps its selection.
                    retaux = ret.Trim
                    ' Each recognised value selects a fixed index in ComboBox11's item list. The
                    ' index follows the list order, not the order tested, so "static" is 1 and
                    ' "dhcp" is 2. An unknown value leaves the selection as it was.
                    If retaux = "disabled" Then
                        ' SelectedIndex must be less than the number of items in ComboBox11. The
                        ' last branch sets index 7, so the list needs at least eight entries. A
                        ' shorter list throws ArgumentOutOfRangeException, and the Catch ends the
                        ' read. Changing the index also raises the combo box's
                        ' SelectedIndexChanged event during this tick.
                        ComboBox11.SelectedIndex = 0
                    ElseIf retaux = "dhcp" Then
                        ComboBox11.SelectedIndex = 2
                    ElseIf retaux = "static" Then
                        ComboBox11.SelectedIndex = 1
                    ElseIf retaux = "4gdhcp" Then
                        ComboBox11.SelectedIndex = 3
                    ElseIf retaux = "pppoe" Then
                        ComboBox11.SelectedIndex = 4
                    ElseIf retaux = "3g" Then
                        ComboBox11.SelectedIndex = 5
                    ElseIf retaux = "3glink" Then
                        ComboBox11.SelectedIndex = 6
                    ElseIf retaux = "4gdhcp1" Then
                        ' "4gdhcp1" is tested after "4gdhcp". Each test is whole-string equality,
                        ' so "4gdhcp1" never satisfies the earlier branch, and the order of these
                        ' tests does not change which index is chosen.
                        ComboBox11.SelectedIndex = 7
                    End If
                End If
                ' The bar is set only after a parse, never on a send step, and reaches 100 at step
                ' 135.
                ProgressBar1.Value = 2
            ElseIf c14 = 3 Then
                ' Steps 3 to 40 read the main WAN settings, with one send and one parse per key.
                ' Each parse must stay one number above its send, because it looks for the echo of
                ' the command sent on the tick just before.
                client.send("nvram get wan_ipaddr" & Chr(13))
            ElseIf c14 = 4 Then
                ' Plain keys are read before their bkup_ forms. IndexOf takes the first match and
                ' "wan_ipaddr" is also a substring of "bkup_wan_ipaddr", so reading the backup key
                ' first would make this step find the backup echo and its value.
                Dim takeControl As String = "wan_ipaddr"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' TextBox41 gets the trimmed slice whenever the key is found. An empty setting
                    ' leaves only line-end characters between the key and the prompt, Trim reduces
                    ' them to an empty string, and the box is blanked. This differs from the combo
                    ' box steps, where an unrecognised value leaves the control alone.
                    TextBox41.Text = ret.Trim
                End If
                ' ProgressBar.Value must lie between the bar's Minimum and Maximum. This handler
                ' sets values up to 100 and resets to 0, so a narrower range throws
                ' ArgumentOutOfRangeException into the Catch. For parse steps 2 to 38, the value
                ' equals the step number.
                ProgressBar1.Value = 4
            ElseIf c14 = 5 Then
                client.send("nvram get wan_gateway" & Chr(13))
            ElseIf c14 = 6 Then
                ' "wan_gateway" differs from "lan_gateway", read at step 72, in its first letter,
                ' so neither key can match the other's echo. The backup form bkup_wan_gateway is
                ' sent only at step 49, after this parse.
                Dim takeControl As String = "wan_gateway"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' An empty gateway reply blanks TextBox38, in the same way that an empty
                    ' address blanks TextBox41 at step 4.
                    TextBox38.Text = ret.Trim
                End If
                ProgressBar1.Value = 6
            ElseIf c14 = 7 Then
                client.send("nvram get wan_netmask" & Chr(13))
            ElseIf c14 = 8 Then
                ' "wan_netmask" is contained in "bkup_wan_netmask", but that command is sent at
                ' step 47. At this step, the only echo holding the key is the one from step 7.
                Dim takeControl As String = "wan_netmask"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox40.Text = ret.Trim
                End If
                ProgressBar1.Value = 8
            ElseIf c14 = 9 Then
                client.send("nvram get wan_dns" & Chr(13))
            ElseIf c14 = 10 Then
                ' No key sent before step 9 contains "wan_dns", and bkup_wan_dns is sent only at
                ' step 51, so the first match is the echo from step 9. If the key is missing,
                ' startpos is 7, the test fails and the three DNS boxes are left as they were.
                Dim takeControl As String = "wan_dns"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' The split below works on this trimmed copy, so spaces at the outer ends of
                    ' the reply do not create an empty first or last entry.
                    retaux = ret.Trim
                    ' An empty or all-space value leaves all three DNS boxes unchanged.
                    If retaux <> "" Then
                        ' The value is split on single spaces. Doubled spaces give empty entries
                        ' that are counted and written as blank boxes. More than three entries
                        ' fill no box. Boxes beyond the count keep their old text; two entries
                        ' fill TextBox36 and TextBox37 and leave TextBox39 unchanged.
                        Dim dnss As String() = retaux.Split(" ")
                        ' LongCount counts the array entries as a Long. Example: "a b c" gives
                        ' three entries and changes all three boxes. "a  b", with two spaces,
                        ' splits into "a", an empty string and "b". That is also three entries, so
                        ' TextBox37 is blanked and TextBox39 receives "b".
                        If dnss.LongCount = 3 Then '3 dns
                            TextBox36.Text = dnss(0)
                            TextBox37.Text = dnss(1)
                            TextBox39.Text = dnss(2)
                        ElseIf dnss.LongCount = 2 Then '2 dns
                            TextBox36.Text = dnss(0)
                            TextBox37.Text = dnss(1)
                        ElseIf dnss.LongCount = 1 Then '1 dns
                            TextBox36.Text = dnss(0)
                        End If
                    End If
                End If
                ' The bar is set at step 10 whether or not any DNS box changed, because the
                ' assignment sits outside every test in this branch.
                ProgressBar1.Value = 10
            ElseIf c14 = 11 Then
                client.send("nvram get KpOnlineMode" & Chr(13))
            ElseIf c14 = 12 Then
                ' This search text includes the command and is lowercase because the transcript
                ' copy is lowercased. That also makes it match the mixed-case name sent at step
                ' 11. With "nvram get " in front it cannot match inside "bkup_kponlinemode".
                Dim takeControl As String = "nvram get kponlinemode"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                ' takeControl is 22 characters long here. A missing echo gives IndexOf -1 and
                ' startpos 22, which fails the test below. An echo at index 0 gives startpos 23,
                ' so the value slice starts one character after the end of "kponlinemode".
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                ' In this branch and the other KpOnline branches, wholetext is taken before the
                ' test. The value below is cut from this lowercased copy rather than from
                ' TextBox5.Text.
                Dim wholetext As String = TextBox5.Text.ToLower
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ' Here the value is cut from the lowercased copy, so it is compared in
                    ' lowercase. The mode values tested are digits, so letter case does not change
                    ' the match.
                    ret = wholetext.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Modes 1, 2, 6 and 9 map to indexes 0 to 3. Any other value leaves ComboBox16
                    ' unchanged.
                    If retaux = "1" Then
                        ' ComboBox16 needs at least four items, because mode 9 selects index 3. A
                        ' shorter list throws when that branch runs, and the Catch ends the read.
                        ComboBox16.SelectedIndex = 0
                    ElseIf retaux = "2" Then
                        ComboBox16.SelectedIndex = 1
                    ElseIf retaux = "6" Then
                        ComboBox16.SelectedIndex = 2
                    ElseIf retaux = "9" Then
                        ComboBox16.SelectedIndex = 3
                    End If
                End If
                ProgressBar1.Value = 12
            ElseIf c14 = 13 Then
                client.send("nvram get KpOnlineIcmpDest" & Chr(13))
            ElseIf c14 = 14 Then
                ' The search text is the whole lowercased command line, 26 characters long. A
                ' match at index i puts startpos at i + 27, and a missing echo gives exactly 26,
                ' which fails the test below.
                Dim takeControl As String = "nvram get kponlineicmpdest"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                Dim wholetext As String = TextBox5.Text.ToLower
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = wholetext.Substring(startpos, relativeendpos)
                    ' Cut from the lowercased copy, so TextBox43 shows the destination in
                    ' lowercase even if the router stored capitals.
                    TextBox43.Text = ret.Trim()
                End If
                ProgressBar1.Value = 14
            ElseIf c14 = 15 Then
                client.send("nvram get KpOnlineIcmpSecDest" & Chr(13))
            ElseIf c14 = 16 Then
                ' This 29-character search text cannot match the step 13 echo, because "icmpdest"
                ' and "icmpsecdest" differ after "icmp". A match at index i puts startpos at i +
                ' 30.
                Dim takeControl As String = "nvram get kponlineicmpsecdest"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                Dim wholetext As String = TextBox5.Text.ToLower
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = wholetext.Substring(startpos, relativeendpos)
                    ' Cut from the lowercased copy, so TextBox42 shows the secondary destination
                    ' in lowercase.
                    TextBox42.Text = ret.Trim()
                End If
                ProgressBar1.Value = 16
            ElseIf c14 = 17 Then
                client.send("nvram get KpOnlineInterval" & Chr(13))
            ElseIf c14 = 18 Then
                ' The command was sent with capitals at step 17. Lowercasing both the transcript
                ' copy and this 26-character search text lets the two match whatever letter case
                ' the echo shows.
                Dim takeControl As String = "nvram get kponlineinterval"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                Dim wholetext As String = TextBox5.Text.ToLower
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = wholetext.Substring(startpos, relativeendpos)
                    ' Cut from the lowercased copy. An interval made of digits is unaffected.
                    TextBox44.Text = ret.Trim()
                End If
                ProgressBar1.Value = 18
            ElseIf c14 = 19 Then
                client.send("nvram get wan_conmode" & Chr(13))
            ElseIf c14 = 20 Then
                ' As with the wan_ keys at the start, this key is searched bare and the value is
                ' cut from the original-case text. The comparisons below therefore see exactly
                ' what the router printed.
                Dim takeControl As String = "wan_conmode"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Connection modes 0 to 7 map to the same index in ComboBox17. Other values
                    ' leave it unchanged.
                    If retaux = "0" Then
                        ' ComboBox17 needs at least eight items, because mode 7 selects index 7.
                        ' Example: a reply of "3" fails the tests for "0", "1" and "2" and then
                        ' sets index 3.
                        ComboBox17.SelectedIndex = 0
                    ElseIf retaux = "1" Then
                        ComboBox17.SelectedIndex = 1
                    ElseIf retaux = "2" Then
                        ComboBox17.SelectedIndex = 2
                    ElseIf retaux = "3" Then
                        ComboBox17.SelectedIndex = 3
                    ElseIf retaux = "4" Then
                        ComboBox17.SelectedIndex = 4
                    ElseIf retaux = "5" Then
                        ComboBox17.SelectedIndex = 5
                    ElseIf retaux = "6" Then
                        ComboBox17.SelectedIndex = 6
                    ElseIf retaux = "7" Then
                        ComboBox17.SelectedIndex = 7
                    End If
                End If
                ProgressBar1.Value = 20
            ElseIf c14 = 21 Then
                client.send("nvram get ppp_username" & Chr(13))
            ElseIf c14 = 22 Then
                ' "ppp_username" also appears inside bkup_ppp_username, which is sent at step 55,
                ' after this parse. Here the first match is the echo from step 21.
                Dim takeControl As String = "ppp_username"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' The user name keeps the router's letter case because it is cut from the
                    ' original text.
                    TextBox48.Text = ret.Trim
                End If
                ProgressBar1.Value = 22
            ElseIf c14 = 23 Then
                client.send("nvram get ppp_passwd" & Chr(13))
            ElseIf c14 = 24 Then
                ' bkup_ppp_passwd, which contains this key, is sent only at step 57, so the first
                ' match here is the echo from step 23.
                Dim takeControl As String = "ppp_passwd"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' The password is cut from the original text, so its letter case is kept.
                    TextBox47.Text = ret.Trim
                End If
                ProgressBar1.Value = 24
            ElseIf c14 = 25 Then
                client.send("nvram get wan_dial" & Chr(13))
            ElseIf c14 = 26 Then
                ' No other key read in this run contains "wan_dial", so the first match is this
                ' step's echo. A missing echo gives startpos 8, which equals the key length and
                ' fails the test.
                Dim takeControl As String = "wan_dial"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Dial settings 0 to 4 map to the same index in ComboBox18. Other values leave
                    ' it unchanged.
                    If retaux = "0" Then
                        ' ComboBox18 needs at least five items, because dial setting 4 selects
                        ' index 4.
                        ComboBox18.SelectedIndex = 0
                    ElseIf retaux = "1" Then
                        ComboBox18.SelectedIndex = 1
                    ElseIf retaux = "2" Then
                        ComboBox18.SelectedIndex = 2
                    ElseIf retaux = "3" Then
                        ComboBox18.SelectedIndex = 3
                    ElseIf retaux = "4" Then
                        ComboBox18.SelectedIndex = 4
                    End If
                End If
                ProgressBar1.Value = 26
            ElseIf c14 = 27 Then
                client.send("nvram get wan_apn" & Chr(13))
            ElseIf c14 = 28 Then
                Dim takeControl As String = "wan_apn"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' TextBox46 is overwritten whenever the key is found, including with an empty
                    ' string when the setting is empty.
                    TextBox46.Text = ret.Trim
                End If
            ElseIf c14 = 29 Then
                ' The step before sets no bar value, so the bar still shows 26 during steps 28 and
                ' 29. It only moves, to 28, at step 30.
                client.send("nvram get wan_pin" & Chr(13))
            ElseIf c14 = 30 Then
                Dim takeControl As String = "wan_pin"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox45.Text = ret.Trim
                End If
                ' From here to step 38, the bar lags two behind the step number: 28 at step 30 and
                ' 36 at step 38.
                ProgressBar1.Value = 28
            ElseIf c14 = 31 Then
                client.send("nvram get ppp_restartppp" & Chr(13))
            ElseIf c14 = 32 Then
                ' bkup_ppp_restartppp, which contains this key, is sent at step 65, after this
                ' parse, so the first match is the step 31 echo.
                Dim takeControl As String = "ppp_restartppp"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' "0" selects RadioButton8 and "1" selects RadioButton7. Other values leave
                    ' the choice as it was.
                    If retaux = "0" Then
                        ' Setting Checked to True raises CheckedChanged on the button. Only the
                        ' chosen button is set here. Clearing its partner relies on the two radio
                        ' buttons sharing a container with automatic checking.
                        RadioButton8.Checked = True
                    ElseIf retaux = "1" Then
                        RadioButton7.Checked = True
                    End If
                End If
                ProgressBar1.Value = 30
            ElseIf c14 = 33 Then
                client.send("nvram get lan_stp" & Chr(13))
            ElseIf c14 = 34 Then
                ' "lan_stp" is part of "bkup_lan_stp", which is sent at step 43. Reading the plain
                ' key first keeps this search on the step 33 echo.
                Dim takeControl As String = "lan_stp"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' The two check boxes act as an on/off pair, so both are set to keep exactly
                    ' one checked. "0" checks CheckBox6 and "1" checks CheckBox5. Other values
                    ' leave both as they were.
                    If retaux = "0" Then
                        ' The two assignments run one after the other. When the state flips from
                        ' "1" to "0", a CheckedChanged handler on either box can see both boxes
                        ' clear for a moment.
                        CheckBox5.Checked = False
                        CheckBox6.Checked = True
                    ElseIf retaux = "1" Then
                        CheckBox5.Checked = True
                        CheckBox6.Checked = False
                    End If
                End If
                ProgressBar1.Value = 32
            ElseIf c14 = 35 Then
                client.send("nvram get dualfailover" & Chr(13))
            ElseIf c14 = 36 Then
                ' "dualfailover" occurs in no other key read in this run. A missing echo gives
                ' startpos 12, which equals the key length, and both radio buttons keep their
                ' state.
                Dim takeControl As String = "dualfailover"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' "0" selects RadioButton10 and "1" selects RadioButton9.
                    If retaux = "0" Then
                        RadioButton10.Checked = True
                    ElseIf retaux = "1" Then
                        RadioButton9.Checked = True
                    End If
                End If
                ProgressBar1.Value = 34
            ElseIf c14 = 37 Then
                client.send("nvram get wan_nat" & Chr(13))
            ElseIf c14 = 38 Then
                ' "wan_nat" occurs in no other key read in this run, so the first match is the
                ' echo sent one tick earlier at step 37.
                Dim takeControl As String = "wan_nat"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' "0" selects RadioButton12 and "1" selects RadioButton11.
                    If retaux = "0" Then
                        RadioButton12.Checked = True
                    ElseIf retaux = "1" Then
                        RadioButton11.Checked = True
                    End If
                End If
                ProgressBar1.Value = 36
            ElseIf c14 = 39 Then
                client.send("nvram get fullswitch" & Chr(13))
            ElseIf c14 = 40 Then
                Dim takeControl As String = "fullswitch"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' A single check box follows the value. Anything other than "0" or "1" leaves
                    ' it unchanged.
                    If retaux = "1" Then
                        ' CheckBox28 follows the value directly: "1" checks it and "0" clears it.
                        ' It has no partner box, so one assignment per branch is enough.
                        CheckBox28.Checked = True
                    ElseIf retaux = "0" Then
                        CheckBox28.Checked = False
                    End If
                End If
                ProgressBar1.Value = 38
            ElseIf c14 = 41 Then
                client.send("nvram get bkup_wan_proto" & Chr(13))
            ElseIf c14 = 42 Then
                ' "bkup_wan_proto" contains "wan_proto", but step 2 has already read the main
                ' value, so the later echo cannot disturb it. This longer search text can only
                ' match this step's own echo.
                Dim takeControl As String = "bkup_wan_proto"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' The backup list has no "4gdhcp" entry. Here "4gdhcp1" takes index 3, while
                    ' on the main list it is index 7.
                    If retaux = "disabled" Then
                        ' ComboBox12 needs at least seven items, because "3glink" selects index 6.
                        ' Seven values are recognised here, one fewer than on the main list.
                        ComboBox12.SelectedIndex = 0
                    ElseIf retaux = "dhcp" Then
                        ComboBox12.SelectedIndex = 2
                    ElseIf retaux = "static" Then
                        ComboBox12.SelectedIndex = 1
                    ElseIf retaux = "4gdhcp1" Then
                        ComboBox12.SelectedIndex = 3
                    ElseIf retaux = "pppoe" Then
                        ComboBox12.SelectedIndex = 4
                    ElseIf retaux = "3g" Then
                        ComboBox12.SelectedIndex = 5
                    ElseIf retaux = "3glink" Then
                        ComboBox12.SelectedIndex = 6
                    End If
                End If
                ProgressBar1.Value = 40
            ElseIf c14 = 43 Then
                client.send("nvram get bkup_lan_stp" & Chr(13))
            ElseIf c14 = 44 Then
                ' "bkup_lan_stp" is 12 characters long. A missing echo gives startpos 12, and a
                ' match at index i gives i + 13.
                Dim takeControl As String = "bkup_lan_stp"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Same pair rule as the main STP setting: "0" checks CheckBox32 and "1" checks
                    ' CheckBox31.
                    If retaux = "0" Then
                        ' The "1" branch clears CheckBox32 before it checks CheckBox31, which is
                        ' the reverse of the main pair's order. Once both lines have run, exactly
                        ' one of the two is checked either way.
                        CheckBox31.Checked = False
                        CheckBox32.Checked = True
                    ElseIf retaux = "1" Then
                        CheckBox32.Checked = False
                        CheckBox31.Checked = True
                    End If
                End If
                ProgressBar1.Value = 42
            ElseIf c14 = 45 Then
                client.send("nvram get bkup_wan_ipaddr" & Chr(13))
            ElseIf c14 = 46 Then
                Dim takeControl As String = "bkup_wan_ipaddr"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' TextBox51 receives the backup address. An empty reply blanks it, as happens
                    ' at step 4 for the main address.
                    TextBox51.Text = ret.Trim
                End If
                ProgressBar1.Value = 44
            ElseIf c14 = 47 Then
                client.send("nvram get bkup_wan_netmask" & Chr(13))
            ElseIf c14 = 48 Then
                Dim takeControl As String = "bkup_wan_netmask"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox50.Text = ret.Trim
                End If
                ProgressBar1.Value = 46
            ElseIf c14 = 49 Then
                client.send("nvram get bkup_wan_gateway" & Chr(13))
            ElseIf c14 = 50 Then
                ' The "bkup_" prefix keeps this search off the step 5 echo of wan_gateway, because
                ' "bkup_wan_gateway" is not contained in it.
                Dim takeControl As String = "bkup_wan_gateway"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox49.Text = ret.Trim
                End If
                ' From this step on, the bar rises by one per parse instead of two: 47 here, 48 at
                ' step 52 and 49 at step 54.
                ProgressBar1.Value = 47
            ElseIf c14 = 51 Then
                client.send("nvram get bkup_wan_dns" & Chr(13))
            ElseIf c14 = 52 Then
                Dim takeControl As String = "bkup_wan_dns"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' An empty backup DNS value leaves the three backup boxes unchanged.
                    If retaux <> "" Then
                        ' Same split rule as the main DNS: up to three entries go into TextBox34,
                        ' TextBox35 and TextBox52 in order, and unused boxes keep their text.
                        Dim dnss As String() = retaux.Split(" ")
                        ' Example: a three-entry reply fills TextBox34, TextBox35 and TextBox52. A
                        ' four-entry reply matches no count, and none of the three boxes changes.
                        If dnss.LongCount = 3 Then '3 dns
                            TextBox34.Text = dnss(0)
                            TextBox35.Text = dnss(1)
                            TextBox52.Text = dnss(2)
                        ElseIf dnss.LongCount = 2 Then '2 dns
                            TextBox34.Text = dnss(0)
                            TextBox35.Text = dnss(1)
                        ElseIf dnss.LongCount = 1 Then '1 dns
                            TextBox34.Text = dnss(0)
                        End If
                    End If
                End If
                ProgressBar1.Value = 48
            ElseIf c14 = 53 Then
                client.send("nvram get bkup_KpOnlineMode" & Chr(13))
            ElseIf c14 = 54 Then
                ' The search and the value both use the lowercased copy, as at step 12. The "nvram
                ' get bkup_" prefix makes the match unique.
                Dim takeControl As String = "nvram get bkup_kponlinemode"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                ' The search text is 27 characters long, so a missing echo gives startpos 27 and
                ' fails the test. A match at index i starts the value at i + 28.
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                Dim wholetext As String = TextBox5.Text.ToLower
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = wholetext.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Same mapping as the main mode: 1, 2, 6 and 9 go to indexes 0 to 3 of
                    ' ComboBox15.
                    If retaux = "1" Then
                        ' ComboBox15 needs at least four items, because mode 9 selects index 3.
                        ComboBox15.SelectedIndex = 0
                    ElseIf retaux = "2" Then
                        ComboBox15.SelectedIndex = 1
                    ElseIf retaux = "6" Then
                        ComboBox15.SelectedIndex = 2
                    ElseIf retaux = "9" Then
                        ComboBox15.SelectedIndex = 3
                    End If
                End If
                ProgressBar1.Value = 49
            ElseIf c14 = 55 Then
                client.send("nvram get bkup_ppp_username" & Chr(13))
            ElseIf c14 = 56 Then
                Dim takeControl As String = "bkup_ppp_username"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' The backup user name is cut from the original text, so it keeps the router's
                    ' letter case, as the main name does at step 22.
                    TextBox27.Text = ret.Trim
                End If
                ProgressBar1.Value = 50
            ElseIf c14 = 57 Then
                client.send("nvram get bkup_ppp_passwd" & Chr(13))
            ElseIf c14 = 58 Then
                Dim takeControl As String = "bkup_ppp_passwd"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' An empty reply blanks TextBox28, as happens to the main password box at step
                    ' 24.
                    TextBox28.Text = ret.Trim
                End If
                ProgressBar1.Value = 51
            ElseIf c14 = 59 Then
                client.send("nvram get bkup_wan_apn" & Chr(13))
            ElseIf c14 = 60 Then
                Dim takeControl As String = "bkup_wan_apn"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' TextBox30 gets the backup APN with only its outer whitespace removed.
                    TextBox30.Text = ret.Trim
                End If
                ProgressBar1.Value = 52
            ElseIf c14 = 61 Then
                client.send("nvram get bkup_wan_pin" & Chr(13))
            ElseIf c14 = 62 Then
                Dim takeControl As String = "bkup_wan_pin"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' TextBox32 is overwritten whenever the key is found, including with an empty
                    ' string.
                    TextBox32.Text = ret.Trim
                End If
                ProgressBar1.Value = 53
            ElseIf c14 = 63 Then
                client.send("nvram get bkup_wan_conmode" & Chr(13))
            ElseIf c14 = 64 Then
                Dim takeControl As String = "bkup_wan_conmode"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Backup connection modes 0 to 7 map to the same index in ComboBox14. Other
                    ' values leave it unchanged.
                    If retaux = "0" Then
                        ' ComboBox14 needs at least eight items, because mode 7 selects index 7.
                        ComboBox14.SelectedIndex = 0
                    ElseIf retaux = "1" Then
                        ComboBox14.SelectedIndex = 1
                    ElseIf retaux = "2" Then
                        ComboBox14.SelectedIndex = 2
                    ElseIf retaux = "3" Then
                        ComboBox14.SelectedIndex = 3
                    ElseIf retaux = "4" Then
                        ComboBox14.SelectedIndex = 4
                    ElseIf retaux = "5" Then
                        ComboBox14.SelectedIndex = 5
                    ElseIf retaux = "6" Then
                        ComboBox14.SelectedIndex = 6
                    ElseIf retaux = "7" Then
                        ComboBox14.SelectedIndex = 7
                    End If
                End If
                ProgressBar1.Value = 54
            ElseIf c14 = 65 Then
                client.send("nvram get bkup_ppp_restartppp" & Chr(13))
            ElseIf c14 = 66 Then
                Dim takeControl As String = "bkup_ppp_restartppp"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' "0" selects RadioButton14 and "1" selects RadioButton13, as for the main
                    ' restart setting.
                    If retaux = "0" Then
                        ' As at step 32, only the chosen radio button is set, so clearing its
                        ' partner relies on the pair being grouped.
                        RadioButton14.Checked = True
                    ElseIf retaux = "1" Then
                        RadioButton13.Checked = True
                    End If
                End If
                ProgressBar1.Value = 55
            ElseIf c14 = 67 Then
                client.send("nvram get lan_ipaddr" & Chr(13))
            ElseIf c14 = 68 Then
                Dim takeControl As String = "lan_ipaddr"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ' "lan_ipaddr" does not occur inside any earlier key, so the first match is
                    ' this step's echo.
                    nvramwan_proto = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' This branch and the next three store the slice in nvramwan_proto instead of
                    ' ret. Both are locals of the handler, so the value lasts only for this tick.
                    TextBox8.Text = nvramwan_proto.Trim
                End If
                ProgressBar1.Value = 56
            ElseIf c14 = 69 Then
                client.send("nvram get lan_netmask" & Chr(13))
            ElseIf c14 = 70 Then
                Dim takeControl As String = "lan_netmask"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    nvramwan_proto = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' TextBox9 gets the LAN mask. An empty reply blanks it.
                    TextBox9.Text = nvramwan_proto.Trim
                End If
                ProgressBar1.Value = 57
            ElseIf c14 = 71 Then
                client.send("nvram get lan_gateway" & Chr(13))
            ElseIf c14 = 72 Then
                Dim takeControl As String = "lan_gateway"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    nvramwan_proto = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' The transcript still holds the step 5 echo of wan_gateway. "lan_gateway"
                    ' differs from it in the first letter, so the search cannot land there.
                    TextBox10.Text = nvramwan_proto.Trim
                End If
                ProgressBar1.Value = 58
            ElseIf c14 = 73 Then
                client.send("nvram get sv_localdns" & Chr(13))
            ElseIf c14 = 74 Then
                Dim takeControl As String = "sv_localdns"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    nvramwan_proto = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' Unlike wan_dns, the whole value goes into TextBox11 without splitting.
                    TextBox11.Text = nvramwan_proto.Trim
                End If
                ProgressBar1.Value = 59
            ElseIf c14 = 75 Then
                client.send("nvram get wl0_mode" & Chr(13))
            ElseIf c14 = 76 Then
                ' "wl0_mode" is not part of "wl0_net_mode", so the order of this read and the next
                ' one does not affect either search.
                Dim takeControl As String = "wl0_mode"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Check boxes do not clear each other, so every branch sets all four to leave
                    ' exactly one mode checked. An unknown mode leaves all four as they were.
                    If retaux = "ap" Then
                        ' Example: a reply of "apsta" fails the "ap" and "sta" tests, because
                        ' equality is exact. It then checks only CheckBox4, and the other three
                        ' boxes are cleared.
                        CheckBox8.Checked = True
                        CheckBox7.Checked = False
                        CheckBox4.Checked = False
                        CheckBox9.Checked = False
                    ElseIf retaux = "sta" Then
                        CheckBox7.Checked = True
                        CheckBox8.Checked = False
                        CheckBox4.Checked = False
                        CheckBox9.Checked = False
                    ElseIf retaux = "apsta" Then
                        CheckBox4.Checked = True
                        CheckBox8.Checked = False
                        CheckBox7.Checked = False
                        CheckBox9.Checked = False
                    ElseIf retaux = "apstawet" Then
                        CheckBox9.Checked = True
                        CheckBox8.Checked = False
                        CheckBox7.Checked = False
                        CheckBox4.Checked = False
                    End If
                End If
                ProgressBar1.Value = 60
            ElseIf c14 = 77 Then
                client.send("nvram get wl0_net_mode" & Chr(13))
            ElseIf c14 = 78 Then
                Dim takeControl As String = "wl0_net_mode"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Comparisons are exact, so "bg-mixed" never falls into the "mixed" branch.
                    ' Each branch sets all seven boxes because check boxes do not clear each
                    ' other, and this leaves one checked.
                    If retaux = "disabled" Then
                        ' The mode boxes are CheckBox10 to CheckBox13 and CheckBox25 to
                        ' CheckBox27. Adding a mode means adding a False line for the new box to
                        ' every other branch as well.
                        CheckBox13.Checked = True
                        CheckBox10.Checked = False
                        CheckBox11.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False
                    ElseIf retaux = "mixed" Then
                        CheckBox12.Checked = True
                        CheckBox10.Checked = False
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox25.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False
                    ElseIf retaux = "bg-mixed" Then
                        CheckBox11.Checked = True
                        CheckBox10.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False
                    ElseIf retaux = "b-only" Then
                        CheckBox10.Checked = True
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False
                    ElseIf retaux = "g-only" Then
                        CheckBox25.Checked = True
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox10.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False
                    ElseIf retaux = "ng-only" Then
                        CheckBox26.Checked = True
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox10.Checked = False
                        CheckBox27.Checked = False
                    ElseIf retaux = "n-only" Then
                        CheckBox27.Checked = True
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox10.Checked = False
                        CheckBox26.Checked = False
                    End If
                End If
                ' The bar moves by two again from here: 62 at step 78 and 64 at step 80.
                ProgressBar1.Value = 62
            ElseIf c14 = 79 Then
                client.send("nvram get wl0_ssid" & Chr(13))
            ElseIf c14 = 80 Then
                ' If the SSID itself contains the prompt text, the prompt search stops inside the
                ' name, and only the part before it reaches TextBox6.
                Dim takeControl As String = "wl0_ssid"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ' Trim also removes leading or trailing spaces that are part of the SSID
                    ' itself.
                    TextBox6.Text = TextBox5.Text.Substring(startpos, relativeendpos).Trim()
                End If
                ProgressBar1.Value = 64
            ElseIf c14 = 81 Then
                client.send("nvram get wl0_channel" & Chr(13))
            ElseIf c14 = 82 Then
                Dim takeControl As String = "wl0_channel"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' Channel numbers are compared as text, so a reply such as "06" with a leading
                    ' zero matches no test and leaves the selection unchanged.
                    retaux = ret.Trim
                    ' Channel numbers 0 to 13 map to the same index, so ComboBox1's items must
                    ' stay in that order. A number above 13 leaves the selection unchanged.
                    If retaux = "0" Then
                        ' Example: "11" fails the tests for "0" to "10", since "1" does not equal
                        ' "11", and selects index 11. ComboBox1 needs at least fourteen items for
                        ' channel 13.
                        ComboBox1.SelectedIndex = 0
                    ElseIf retaux = "1" Then
                        ComboBox1.SelectedIndex = 1
                    ElseIf retaux = "2" Then
                        ComboBox1.SelectedIndex = 2
                    ElseIf retaux = "3" Then
                        ComboBox1.SelectedIndex = 3
                    ElseIf retaux = "4" Then
                        ComboBox1.SelectedIndex = 4
                    ElseIf retaux = "5" Then
                        ComboBox1.SelectedIndex = 5
                    ElseIf retaux = "6" Then
                        ComboBox1.SelectedIndex = 6
                    ElseIf retaux = "7" Then
                        ComboBox1.SelectedIndex = 7
                    ElseIf retaux = "8" Then
                        ComboBox1.SelectedIndex = 8
                    ElseIf retaux = "9" Then
                        ComboBox1.SelectedIndex = 9
                    ElseIf retaux = "10" Then
                        ComboBox1.SelectedIndex = 10
                    ElseIf retaux = "11" Then
                        ComboBox1.SelectedIndex = 11
                    ElseIf retaux = "12" Then
                        ComboBox1.SelectedIndex = 12
                    ElseIf retaux = "13" Then
                        ComboBox1.SelectedIndex = 13
                    End If
                End If
                ProgressBar1.Value = 66
            ElseIf c14 = 83 Then
                client.send("nvram get wl0_nbw" & Chr(13))
            ElseIf c14 = 84 Then
                Dim takeControl As String = "wl0_nbw"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' The comparison is case-sensitive on the original text, so only "Auto" with a
                    ' capital A selects index 2.
                    If retaux = "20" Then
                        ' ComboBox2 needs at least three items, because "Auto" selects index 2.
                        ComboBox2.SelectedIndex = 0
                    ElseIf retaux = "40" Then
                        ComboBox2.SelectedIndex = 1
                    ElseIf retaux = "Auto" Then
                        ComboBox2.SelectedIndex = 2
                    End If
                End If
                ProgressBar1.Value = 68
            ElseIf c14 = 85 Then
                client.send("nvram get wl0_closed" & Chr(13))
            ElseIf c14 = 86 Then
                Dim takeControl As String = "wl0_closed"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' "1" checks CheckBox16 and "0" checks CheckBox17. Both are set so only one
                    ' stays checked.
                    If retaux = "0" Then
                        ' When the value flips, the two assignments run in turn. A handler on
                        ' either box can briefly see both boxes checked or both clear.
                        CheckBox16.Checked = False
                        CheckBox17.Checked = True
                    ElseIf retaux = "1" Then
                        CheckBox16.Checked = True
                        CheckBox17.Checked = False
                    End If
                End If
                ProgressBar1.Value = 70
            ElseIf c14 = 87 Then
                client.send("nvram get wl0_nctrlsb" & Chr(13))
            ElseIf c14 = 88 Then
                Dim takeControl As String = "wl0_nctrlsb"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' "lower" checks CheckBox14 and "upper" checks CheckBox15. Any other value
                    ' leaves both unchanged.
                    If retaux = "upper" Then
                        CheckBox14.Checked = False
                        CheckBox15.Checked = True
                    ElseIf retaux = "lower" Then
                        CheckBox14.Checked = True
                        CheckBox15.Checked = False
                    End If
                End If
                ' The bar is set before the clear, so it already shows 72 when the transcript is
                ' emptied.
                ProgressBar1.Value = 72
                ' Clearing the transcript here drops every earlier echo before the wireless
                ' security keys are read. From step 89 on, the searches see only replies sent
                ' after this point.
                TextBox5.Clear()
            ElseIf c14 = 89 Then
                ' This is the first command after the clear at step 88. Its echo and reply are the
                ' first text in the box when step 90 searches.
                client.send("nvram get wl0_security_mode" & Chr(13))
            ElseIf c14 = 90 Then
                Dim takeControl As String = "wl0_security_mode"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' The disabled mode is matched as "disable" here, unlike the "disabled" used
                    ' for wan_proto and wl0_net_mode.
                    If retaux = "disable" Then
                        ' The two-word values "psk psk2" and "wpa wpa2" are matched with their
                        ' single inner space, which Trim keeps. ComboBox3 needs at least eight
                        ' items for "wep".
                        ComboBox3.SelectedIndex = 0
                    ElseIf retaux = "psk" Then
                        ComboBox3.SelectedIndex = 1
                    ElseIf retaux = "wpa" Then
                        ComboBox3.SelectedIndex = 2
                    ElseIf retaux = "psk2" Then
                        ComboBox3.SelectedIndex = 3
                    ElseIf retaux = "wpa2" Then
                        ComboBox3.SelectedIndex = 4
                    ElseIf retaux = "psk psk2" Then
                        ComboBox3.SelectedIndex = 5
                    ElseIf retaux = "wpa wpa2" Then
                        ComboBox3.SelectedIndex = 6
                    ElseIf retaux = "wep" Then
                        ComboBox3.SelectedIndex = 7
                    End If
                End If
                ProgressBar1.Value = 74
            ElseIf c14 = 91 Then
                client.send("nvram get wl0_crypto" & Chr(13))
            ElseIf c14 = 92 Then
                Dim takeControl As String = "wl0_crypto"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Each branch sets all three boxes so one cipher stays checked. "tkip+aes"
                    ' must match exactly to reach the third box.
                    If retaux = "tkip" Then
                        ' "tkip+aes" contains both "tkip" and "aes", but exact equality keeps it
                        ' out of the first two branches.
                        CheckBox18.Checked = True
                        CheckBox19.Checked = False
                        CheckBox20.Checked = False
                    ElseIf retaux = "aes" Then
                        CheckBox18.Checked = False
                        CheckBox19.Checked = True
                        CheckBox20.Checked = False
                    ElseIf retaux = "tkip+aes" Then
                        CheckBox18.Checked = False
                        CheckBox19.Checked = False
                        CheckBox20.Checked = True
                    End If
                End If
                ProgressBar1.Value = 76
            ElseIf c14 = 93 Then
                client.send("nvram get wl0_wpa_psk" & Chr(13))
            ElseIf c14 = 94 Then
                Dim takeControl As String = "wl0_wpa_psk"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' The passphrase is cut from the original text, so its case is kept. Trim
                    ' drops any spaces at its ends.
                    TextBox3.Text = ret.Trim
                End If
                ProgressBar1.Value = 78
            ElseIf c14 = 95 Then
                client.send("nvram get wl0_wpa_gtk_rekey" & Chr(13))
            ElseIf c14 = 96 Then
                ' "wl0_wpa_gtk_rekey" and "wl0_wpa_psk" share the "wl0_wpa_" start, but neither
                ' contains the other, so each search lands on its own echo.
                Dim takeControl As String = "wl0_wpa_gtk_rekey"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' TextBox7 receives the rekey value as text. Nothing here checks that it is a
                    ' number.
                    TextBox7.Text = ret.Trim
                End If
                ProgressBar1.Value = 80
            ElseIf c14 = 97 Then
                client.send("nvram get wl0_radius_ipaddr" & Chr(13))
            ElseIf c14 = 98 Then
                ' The three radius keys differ after "wl0_radius_". None is contained in another,
                ' so their reads can come in any order.
                Dim takeControl As String = "wl0_radius_ipaddr"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox17.Text = ret.Trim
                End If
                ProgressBar1.Value = 82
            ElseIf c14 = 99 Then
                client.send("nvram get wl0_radius_port" & Chr(13))
            ElseIf c14 = 100 Then
                Dim takeControl As String = "wl0_radius_port"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' Step 100 sets no bar value, so the bar stays at 82 until step 102 sets it to
                    ' 84.
                    TextBox18.Text = ret.Trim
                End If
            ElseIf c14 = 101 Then
                client.send("nvram get wl0_radius_key" & Chr(13))
            ElseIf c14 = 102 Then
                Dim takeControl As String = "wl0_radius_key"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox19.Text = ret.Trim
                End If
                ProgressBar1.Value = 84
            ElseIf c14 = 103 Then
                client.send("nvram get wl0_key1" & Chr(13))
            ElseIf c14 = 104 Then
                ' "wl0_key1" to "wl0_key4" differ only in their last character, so each of steps
                ' 104 to 110 finds only its own echo.
                Dim takeControl As String = "wl0_key1"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' TextBox20 gets key 1 with its letter case kept and its outer whitespace
                    ' trimmed. The same holds for keys 2 to 4 below.
                    TextBox20.Text = ret.Trim
                End If
                ProgressBar1.Value = 86
            ElseIf c14 = 105 Then
                client.send("nvram get wl0_key2" & Chr(13))
            ElseIf c14 = 106 Then
                Dim takeControl As String = "wl0_key2"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox21.Text = ret.Trim
                End If
                ProgressBar1.Value = 88
            ElseIf c14 = 107 Then
                client.send("nvram get wl0_key3" & Chr(13))
            ElseIf c14 = 108 Then
                Dim takeControl As String = "wl0_key3"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox22.Text = ret.Trim
                End If
                ProgressBar1.Value = 90
            ElseIf c14 = 109 Then
                client.send("nvram get wl0_key4" & Chr(13))
            ElseIf c14 = 110 Then
                Dim takeControl As String = "wl0_key4"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    TextBox23.Text = ret.Trim
                End If
                ' The bar shows 91 here. From now on it rises by one per parse and reaches 100 at
                ' step 135, except on the parse steps that set nothing.
                ProgressBar1.Value = 91
            ElseIf c14 = 111 Then
                client.send("nvram get wl0_authmode" & Chr(13))
            ElseIf c14 = 112 Then
                Dim takeControl As String = "wl0_authmode"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Only "open" and "shared" are recognised. Any other value leaves both radio
                    ' buttons unchanged.
                    If retaux = "open" Then ' open system
                        ' As elsewhere, only the chosen radio button is set. RadioButton1 and
                        ' RadioButton2 rely on being grouped for the other one to clear.
                        RadioButton1.Checked = True
                    ElseIf retaux = "shared" Then ' Shared Key
                        RadioButton2.Checked = True
                    End If
                End If
                ProgressBar1.Value = 92
            ElseIf c14 = 113 Then
                ' Step 113 sends nothing and only clears the transcript. Without it, the search
                ' for "nvram get wl0_key" at step 115 would land on the earlier "nvram get
                ' wl0_key1" to "wl0_key4" echoes, which begin with the same text.
                TextBox5.Clear()
            ElseIf c14 = 114 Then
                ' This command has no slot number after "wl0_key". Step 115 compares its reply
                ' with "1" to "4".
                client.send("nvram get wl0_key" & Chr(13))
            ElseIf c14 = 115 Then
                ' After the clear at step 113 the first match is this echo. The +1 skips the line
                ' end that follows "wl0_key" here.
                Dim takeControl As String = "nvram get wl0_key"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                ' The search text here is 17 characters long. A missing echo gives startpos 17 and
                ' fails the test, and a match at index 0 gives 18.
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Key slots 1 to 4 map to RadioButton4, RadioButton3, RadioButton5 and
                    ' RadioButton6 in that order, not in name order. Any other value leaves the
                    ' radio buttons unchanged.
                    If retaux = "1" Then ' key1
                        RadioButton4.Checked = True
                    ElseIf retaux = "2" Then ' key2
                        RadioButton3.Checked = True
                    ElseIf retaux = "3" Then ' key3
                        RadioButton5.Checked = True
                    ElseIf retaux = "4" Then ' key4
                        RadioButton6.Checked = True
                    End If
                End If
                ProgressBar1.Value = 93
            ElseIf c14 = 116 Then
                client.send("nvram get wl0_wep_bit" & Chr(13))
            ElseIf c14 = 117 Then
                ' "wl0_wep_bit" does not start with "wl0_key", so the step 115 echo still in the
                ' box does not affect it. No other key read after step 113 contains it.
                Dim takeControl As String = "wl0_wep_bit"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Only 64 and 128 are recognised, mapping to index 0 and 1. Other widths leave
                    ' ComboBox10 unchanged.
                    If retaux = "64" Then
                        ' ComboBox10 needs at least two items for "128".
                        ComboBox10.SelectedIndex = 0 ' 64 Bits
                    ElseIf retaux = "128" Then
                        ComboBox10.SelectedIndex = 1 ' 128 Bits
                    End If
                End If
                ProgressBar1.Value = 94
            ElseIf c14 = 118 Then
                client.send("nvram get ser_app_en" & Chr(13))
            ElseIf c14 = 119 Then
                ' None of the keys read after the clear at step 113 contains another. From here to
                ' step 135, each bare-key search finds the echo sent one tick before.
                Dim takeControl As String = "ser_app_en"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' "1" checks CheckBox21 and "0" checks CheckBox22, keeping the pair exclusive.
                    If retaux = "0" Then
                        ' When the value flips, the two assignments run in turn, so a handler may
                        ' see both boxes in the same state for a moment.
                        CheckBox21.Checked = False
                        CheckBox22.Checked = True
                    ElseIf retaux = "1" Then
                        CheckBox21.Checked = True
                        CheckBox22.Checked = False
                    End If
                End If
                ProgressBar1.Value = 95
            ElseIf c14 = 120 Then
                client.send("nvram get ser_baudrate1" & Chr(13))
            ElseIf c14 = 121 Then
                Dim takeControl As String = "ser_baudrate1"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Stored codes 1 to 10 map to index code − 1, so "4" selects index 3. A code
                    ' outside 1 to 10 leaves ComboBox4 unchanged.
                    If retaux = "1" Then
                        ' Example: "10" fails the "1" test because the comparison is whole-string.
                        ' It reaches its own branch and selects index 9. ComboBox4 needs at least
                        ' ten items.
                        ComboBox4.SelectedIndex = 0
                    ElseIf retaux = "2" Then
                        ComboBox4.SelectedIndex = 1
                    ElseIf retaux = "3" Then
                        ComboBox4.SelectedIndex = 2
                    ElseIf retaux = "4" Then
                        ComboBox4.SelectedIndex = 3
                    ElseIf retaux = "5" Then
                        ComboBox4.SelectedIndex = 4
                    ElseIf retaux = "6" Then
                        ComboBox4.SelectedIndex = 5
                    ElseIf retaux = "7" Then
                        ComboBox4.SelectedIndex = 6
                    ElseIf retaux = "8" Then
                        ComboBox4.SelectedIndex = 7
                    ElseIf retaux = "9" Then
                        ComboBox4.SelectedIndex = 8
                    ElseIf retaux = "10" Then
                        ComboBox4.SelectedIndex = 9
                    End If
                End If
                ProgressBar1.Value = 96
            ElseIf c14 = 122 Then
                client.send("nvram get ser_databit1" & Chr(13))
            ElseIf c14 = 123 Then
                Dim takeControl As String = "ser_databit1"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Codes 1 to 4 map to index code − 1. Other values leave ComboBox5 unchanged.
                    If retaux = "1" Then
                        ' ComboBox5 needs at least four items, because code 4 selects index 3.
                        ComboBox5.SelectedIndex = 0
                    ElseIf retaux = "2" Then
                        ComboBox5.SelectedIndex = 1
                    ElseIf retaux = "3" Then
                        ComboBox5.SelectedIndex = 2
                    ElseIf retaux = "4" Then
                        ComboBox5.SelectedIndex = 3
                    End If
                End If
                ProgressBar1.Value = 97
            ElseIf c14 = 124 Then
                client.send("nvram get ser_stopbit1" & Chr(13))
            ElseIf c14 = 125 Then
                Dim takeControl As String = "ser_stopbit1"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Codes 1 and 2 map to index 0 and 1. Other values leave ComboBox6 unchanged.
                    If retaux = "1" Then
                        ' ComboBox6 needs at least two items, because code 2 selects index 1.
                        ComboBox6.SelectedIndex = 0
                    ElseIf retaux = "2" Then
                        ComboBox6.SelectedIndex = 1
                    End If
                End If
                ProgressBar1.Value = 98
            ElseIf c14 = 126 Then
                client.send("nvram get ser_parity1" & Chr(13))
            ElseIf c14 = 127 Then
                Dim takeControl As String = "ser_parity1"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Codes 1 to 3 map to index code − 1. Other values leave ComboBox7 unchanged.
                    If retaux = "1" Then
                        ' ComboBox7 needs at least three items, because code 3 selects index 2.
                        ComboBox7.SelectedIndex = 0
                    ElseIf retaux = "2" Then
                        ComboBox7.SelectedIndex = 1
                    ElseIf retaux = "3" Then
                        ComboBox7.SelectedIndex = 2
                    End If
                End If
            ElseIf c14 = 128 Then
                ' Steps 127, 129 and 131 set no bar value. The bar stays at 98 from step 125 until
                ' step 133 sets it to 99.
                client.send("nvram get ser_flowcontrol1" & Chr(13))
            ElseIf c14 = 129 Then
                Dim takeControl As String = "ser_flowcontrol1"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' Codes 1 to 3 map to index code − 1. Other values leave ComboBox8 unchanged.
                    If retaux = "1" Then
                        ' ComboBox8 needs at least three items, because code 3 selects index 2.
                        ComboBox8.SelectedIndex = 0
                    ElseIf retaux = "2" Then
                        ComboBox8.SelectedIndex = 1
                    ElseIf retaux = "3" Then
                        ComboBox8.SelectedIndex = 2
                    End If
                End If
            ElseIf c14 = 130 Then
                client.send("nvram get ser_tcpsvr_listen_port" & Chr(13))
            ElseIf c14 = 131 Then
                ' "ser_tcpsvr_listen_port" is 22 characters long, so when the echo is found the
                ' value starts at its index + 23.
                Dim takeControl As String = "ser_tcpsvr_listen_port"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' The listen port is copied as text without checking that it is a number.
                    TextBox24.Text = ret.Trim
                End If
            ElseIf c14 = 132 Then
                client.send("nvram get schedule_enable" & Chr(13))
            ElseIf c14 = 133 Then
                Dim takeControl As String = "schedule_enable"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    retaux = ret.Trim
                    ' "0" checks CheckBox24 and "1" checks CheckBox33. Both are set so only one
                    ' stays checked.
                    If retaux = "0" Then
                        ' When the value flips, a handler on either box can see both boxes checked
                        ' or both clear for a moment between these two lines.
                        CheckBox24.Checked = True
                        CheckBox33.Checked = False
                    ElseIf retaux = "1" Then
                        CheckBox24.Checked = False
                        CheckBox33.Checked = True
                    End If
                End If
                ProgressBar1.Value = 99
            ElseIf c14 = 134 Then
                client.send("nvram get schedule_time" & Chr(13))
            ElseIf c14 = 135 Then
                Dim takeControl As String = "schedule_time"
                Dim takeServer As String = "admin@router"
                Dim startpos As Short
                Dim endpos, relativeendpos As Short
                startpos = TextBox5.Text.ToLower.IndexOf(takeControl) + takeControl.Length + 1
                endpos = 0
                relativeendpos = 0
                If startpos > takeControl.Length Then
                    Dim wholetext As String = TextBox5.Text.ToLower
                    relativeendpos = TextBox5.Text.ToLower.Substring(startpos, TextBox5.Text.Length - startpos).IndexOf(takeServer)
                    endpos = startpos + relativeendpos
                    ret = TextBox5.Text.Substring(startpos, relativeendpos)
                    ' The schedule text is copied as read, with only the outer spaces and line
                    ' ends trimmed.
                    TextBox13.Text = ret.Trim
                End If
                ' After this parse, no further "nvram get" is sent. Steps 136 to 138 show the
                ' message, send the commit and stop.
                ProgressBar1.Value = 100
            ElseIf c14 = 136 Then
                ' The message appears once the bar is at 100, before the commit at step 137 is
                ' sent.
                MessageBox.Show("Completado")
            ElseIf c14 = 137 Then
                ' The commit is sent only after every "nvram get" has been parsed, as the last
                ' command of the run.
                client.send("nvram commit" & Chr(13))
            ElseIf c14 = 138 Then
                ' Step 138 ends the run. Resetting c14 and the bar makes the next enable start
                ' again at step 1.
                Timer16.Enabled = False
                c14 = 0
                ' Setting the bar to 0 requires its Minimum to be 0 or lower. A ProgressBar throws
                ' for a value below Minimum.
                ProgressBar1.Value = 0
            End If
        Catch ex As Exception
            ' Any exception ends the read with this message, not only a missing connection. The
            ' timer stops, but c14 and the bar keep their values.
            Timer16.Enabled = False
            ' c14 stays at the failed step, so re-enabling the timer resumes just after it.
            ' Example: a throw at step 40 leaves c14 at 40. The next tick advances to 41 and sends
            ' bkup_wan_proto, so the step 40 parse is not repeated. MessageBox.Show blocks until
            ' the user closes the box.
            MessageBox.Show("Conectar para leer")
        End Try
    End Sub

End Class
End Namespace
