' Reads a fixed set of wireless settings from the connected device, one step per Timer8 tick, and
' shows them in the form's controls. The shared counter c6 drives the sequence. Each odd tick
' sends an nvram get command through client. The next even tick finds that key in TextBox5's text
' and sets the matching check boxes, combo box or TextBox6, and ProgressBar7 advances. Tick 15
' sends nvram commit, and tick 16 stops the timer and resets c6 so the next run starts again at
' step 1. Any exception stops the timer and shows a prompt to connect.
Imports System.Net.Sockets

Namespace WindowsApp1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Check box groups: CheckBox8, 7, 4 and 9 show wl0_mode; CheckBox10 to 13 and 25 to 27 show
    ''' wl0_net_mode; CheckBox16 and 17 show wl0_closed; CheckBox14 and 15 show wl0_nctrlsb. Within
    ''' each group the parse steps check exactly one box and clear the rest.
    ''' </summary>
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar7 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' c6 is incremented before the branch, so when c6 starts at 0 the first tick runs step 1. A
    ''' request and its parse run on separate ticks, so each parse relies on the reply having
    ''' reached TextBox5 within one timer interval.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        c6 = c6 + 1
        ' OUTER holds the raw text between the key and the marker term2, and INNER holds it
        ' trimmed. Every parse step reuses both.
        Dim INNER, OUTER As String
        Try

            If (c6 = 1) Then
                ' Chr(13) appends a carriage return so the command is submitted as a line.
                client.send("nvram get wl0_mode" + Chr(13))
                ' ProgressBar7 advances by 7 per step (7, 14, … 91) and jumps to 100 after the
                ' last parse.
                ProgressBar7.Value = 7

            ElseIf (c6 = 2) Then
                Dim term1 As String = "wl0_mode"
                Dim term2 As String = "admin@router"
                Dim startIndex As Short
                Dim str As String

                ' IndexOf finds the first occurrence of the key in the lowercased text, so earlier
                ' text in TextBox5 that contains the key takes precedence. Adding the key length
                ' plus one skips the key and the single character after it. Example: key found at
                ' 10 gives 10 + 8 + 1 = 19. If the key is absent, -1 + 8 + 1 equals term1.Length
                ' exactly. An index above 32767 overflows the Short and ends the read through the
                ' Catch.
                startIndex = TextBox5.Text.ToLower.IndexOf(term1) + term1.Length + 1

                ' This is true only when the key was found. On a miss the controls keep their
                ' previous state and only the progress bar moves.
                If (startIndex > term1.Length) Then
                    Dim endIndex As Short = 0
                    str = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)
                    ' endIndex is measured within str, which begins at startIndex, so it is
                    ' directly the length of the value. If the marker is missing it is -1 and the
                    ' Substring below throws, sending control to the Catch.
                    endIndex = str.IndexOf(term2)

                    ' The value is cut from the original-case text at positions found in the
                    ' lowercased copy. Trim then removes the remaining line breaks and spaces
                    ' around it.
                    OUTER = TextBox5.Text.Substring(startIndex, endIndex)
                    INNER = OUTER.Trim()

                    ' Each recognised mode checks one of the four boxes and clears the other
                    ' three. A value matching none of them leaves all four unchanged.
                    If (INNER = "ap") Then
                        CheckBox8.Checked = True
                        CheckBox7.Checked = False
                        CheckBox4.Checked = False
                        CheckBox9.Checked = False

                    ElseIf (INNER = "sta") Then
                        CheckBox7.Checked = True
                        CheckBox8.Checked = False
                        CheckBox4.Checked = False
                        CheckBox9.Checked = False

                    ElseIf (INNER = "apsta") Then
                        CheckBox4.Checked = True
                        CheckBox8.Checked = False
                        CheckBox7.Checked = False
                        CheckBox9.Checked = False

                    ElseIf (INNER = "apstawet") Then
                        CheckBox9.Checked = True
                        CheckBox8.Checked = False
                        CheckBox7.Checked = False
                        CheckBox4.Checked = False

                    End If
                End If
                ProgressBar7.Value = 14

            ElseIf (c6 = 3) Then
                client.send("nvram get wl0_net_mode" + Chr(13))
                ProgressBar7.Value = 21

            ElseIf (c6 = 4) Then
                Dim term1 As String = "wl0_net_mode"
                Dim term2 As String = "admin@router"
                Dim startIndex As Short
                Dim str As String

                ' Same search as step 2. The key wl0_mode does not occur inside wl0_net_mode, so
                ' neither search matches the other key's echo.
                startIndex = TextBox5.Text.ToLower.IndexOf(term1) + term1.Length + 1

                If (startIndex > term1.Length) Then
                    Dim endIndex As Short = 0
                    str = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)
                    endIndex = str.IndexOf(term2)

                    OUTER = TextBox5.Text.Substring(startIndex, endIndex)
                    INNER = OUTER.Trim()

                    ' The seven net-mode boxes act as one group: each branch checks one box and
                    ' clears the other six. The comparisons are case-sensitive against these
                    ' lowercase values.
                    If (INNER = "disabled") Then
                        CheckBox13.Checked = True
                        CheckBox10.Checked = False
                        CheckBox11.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False


                    ElseIf (INNER = "mixed") Then
                        CheckBox12.Checked = True
                        CheckBox10.Checked = False
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox25.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False

                    ElseIf (INNER = "bg-mixed") Then
                        CheckBox11.Checked = True
                        CheckBox10.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False

                    ElseIf (INNER = "b-only") Then
                        CheckBox10.Checked = True
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False

                    ElseIf (INNER = "g-only") Then
                        CheckBox25.Checked = True
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox10.Checked = False
                        CheckBox26.Checked = False
                        CheckBox27.Checked = False

                    ElseIf (INNER = "ng-only") Then
                        CheckBox26.Checked = True
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox10.Checked = False
                        CheckBox27.Checked = False

                    ElseIf (INNER = "n-only") Then
                        CheckBox27.Checked = True
                        CheckBox11.Checked = False
                        CheckBox13.Checked = False
                        CheckBox12.Checked = False
                        CheckBox25.Checked = False
                        CheckBox10.Checked = False
                        CheckBox26.Checked = False
                    End If
                End If
                ProgressBar7.Value = 28

            ElseIf (c6 = 5) Then
                client.send("nvram get wl0_ssid" + Chr(13))
                ProgressBar7.Value = 35

            ElseIf (c6 = 6) Then
                Dim term1 As String = "wl0_ssid"
                Dim term2 As String = "admin@router"
                Dim startIndex As Short
                Dim str As String

                startIndex = TextBox5.Text.ToLower.IndexOf(term1) + term1.Length + 1

                If (startIndex > term1.Length) Then
                    Dim endIndex As Short = 0
                    str = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)
                    endIndex = str.IndexOf(term2)

                    ' The SSID is copied as text with no value check, so nothing but spaces
                    ' between the key and the marker gives an empty TextBox6.
                    TextBox6.Text = TextBox5.Text.Substring(startIndex, endIndex).Trim()
                End If
                ProgressBar7.Value = 42

            ElseIf (c6 = 7) Then
                client.send("nvram get wl0_channel" + Chr(13))
                ProgressBar7.Value = 49

            ElseIf (c6 = 8) Then
                Dim term1 As String = "wl0_channel"
                Dim term2 As String = "admin@router"
                Dim startIndex As Short
                Dim str As String

                startIndex = TextBox5.Text.ToLower.IndexOf(term1) + term1.Length + 1

                If (startIndex > term1.Length) Then
                    Dim endIndex As Short = 0
                    str = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)
                    endIndex = str.IndexOf(term2)

                    OUTER = TextBox5.Text.Substring(startIndex, endIndex)
                    INNER = OUTER.Trim()

                    ' Channel value n selects ComboBox1 item n, so the list must hold at least 14
                    ' items in channel order. A SelectedIndex beyond the item count throws and
                    ' ends the read through the Catch. Values outside 0 to 13 leave the selection
                    ' unchanged.
                    If (INNER = "0") Then
                        ComboBox1.SelectedIndex = 0
                    ElseIf (INNER = "1") Then
                        ComboBox1.SelectedIndex = 1
                    ElseIf (INNER = "2") Then
                        ComboBox1.SelectedIndex = 2
                    ElseIf (INNER = "3") Then
                        ComboBox1.SelectedIndex = 3
                    ElseIf (INNER = "4") Then
                        ComboBox1.SelectedIndex = 4
                    ElseIf (INNER = "5") Then
                        ComboBox1.SelectedIndex = 5
                    ElseIf (INNER = "6") Then
                        ComboBox1.SelectedIndex = 6
                    ElseIf (INNER = "7") Then
                        ComboBox1.SelectedIndex = 7
                    ElseIf (INNER = "8") Then
                        ComboBox1.SelectedIndex = 8
                    ElseIf (INNER = "9") Then
                        ComboBox1.SelectedIndex = 9
                    ElseIf (INNER = "10") Then
                        ComboBox1.SelectedIndex = 10
                    ElseIf (INNER = "11") Then
                        ComboBox1.SelectedIndex = 11
                    ElseIf (INNER = "12") Then
                        ComboBox1.SelectedIndex = 12
                    ElseIf (INNER = "13") Then
                        ComboBox1.SelectedIndex = 13


                    End If
                End If
                ProgressBar7.Value = 56

            ElseIf (c6 = 9) Then
                client.send("nvram get wl0_nbw" + Chr(13))
                ProgressBar7.Value = 63

            ElseIf (c6 = 10) Then
                Dim term1 As String = "wl0_nbw"
                Dim term2 As String = "admin@router"
                Dim startIndex As Short
                Dim str As String

                startIndex = TextBox5.Text.ToLower.IndexOf(term1) + term1.Length + 1

                If (startIndex > term1.Length) Then
                    Dim endIndex As Short = 0
                    str = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)
                    endIndex = str.IndexOf(term2)

                    OUTER = TextBox5.Text.Substring(startIndex, endIndex)
                    INNER = OUTER.Trim()

                    ' Maps 20 to item 0, 40 to item 1 and Auto to item 2. The comparison is
                    ' case-sensitive, so only the capitalised Auto matches, and any other value
                    ' leaves ComboBox2 unchanged.
                    If (INNER = "20") Then
                        ComboBox2.SelectedIndex = 0
                    ElseIf (INNER = "40") Then
                        ComboBox2.SelectedIndex = 1
                    ElseIf (INNER = "Auto") Then
                        ComboBox2.SelectedIndex = 2

                    End If
                End If
                ProgressBar7.Value = 70

            ElseIf (c6 = 11) Then
                client.send("nvram get wl0_closed" + Chr(13))
                ProgressBar7.Value = 77

            ElseIf (c6 = 12) Then
                Dim term1 As String = "wl0_closed"
                Dim term2 As String = "admin@router"
                Dim startIndex As Short
                Dim str As String

                startIndex = TextBox5.Text.ToLower.IndexOf(term1) + term1.Length + 1

                If (startIndex > term1.Length) Then
                    Dim endIndex As Short = 0
                    str = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)
                    endIndex = str.IndexOf(term2)

                    OUTER = TextBox5.Text.Substring(startIndex, endIndex)
                    INNER = OUTER.Trim()

                    ' A value of 0 checks CheckBox17 and 1 checks CheckBox16, keeping the pair
                    ' mutually exclusive. Any other value changes neither box.
                    If (INNER = "0") Then
                        CheckBox16.Checked = False
                        CheckBox17.Checked = True
                    ElseIf (INNER = "1") Then
                        CheckBox16.Checked = True
                        CheckBox17.Checked = False
                    End If
                End If
                ProgressBar7.Value = 84

            ElseIf (c6 = 13) Then
                client.send("nvram get wl0_nctrlsb" + Chr(13))
                ProgressBar7.Value = 91

            ElseIf (c6 = 14) Then
                Dim term1 As String = "wl0_nctrlsb"
                Dim term2 As String = "admin@router"
                Dim startIndex As Short
                Dim str As String

                startIndex = TextBox5.Text.ToLower.IndexOf(term1) + term1.Length + 1

                If (startIndex > term1.Length) Then
                    Dim endIndex As Short = 0
                    str = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)
                    endIndex = str.IndexOf(term2)

                    OUTER = TextBox5.Text.Substring(startIndex, endIndex)
                    INNER = OUTER.Trim()

                    ' upper checks CheckBox15 and lower checks CheckBox14. Any other value leaves
                    ' both as they were.
                    If (INNER = "upper") Then
                        CheckBox14.Checked = False
                        CheckBox15.Checked = True
                    ElseIf (INNER = "lower") Then
                        CheckBox14.Checked = True
                        CheckBox15.Checked = False
                    End If
                End If
                ProgressBar7.Value = 100

            ElseIf (c6 = 15) Then
                ' Sends nvram commit with no parse step and no progress change. The next tick ends
                ' the sequence.
                client.send("nvram commit" + Chr(13))

            ElseIf (c6 = 16) Then
                ' Disabling the timer and zeroing c6 together let a later enable restart the
                ' sequence at step 1.
                Timer8.Enabled = False
                c6 = 0

                MessageBox.Show("Lectura terminada")
                ' The progress bar is cleared only after the message box is dismissed, because
                ' MessageBox.Show blocks until then.
                ProgressBar7.Value = 0
            End If

        Catch ex As Exception

            ' Every exception from any step lands here, including a missing marker, a Short
            ' overflow or an out-of-range SelectedIndex. The timer stops, but c6 and ProgressBar7
            ' keep their current values.
            Timer8.Enabled = False
            MessageBox.Show("CONECTAR PARA PODER LEER")
        End Try


    End Sub

End Class
End Namespace
