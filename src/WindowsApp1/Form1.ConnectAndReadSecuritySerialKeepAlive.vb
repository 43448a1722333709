' Reads configuration values from a device over a TCP text session and shows them in the form's
' controls. Button1_Click opens the connection and its stream, and Timer2_Tick then keeps
' appending each received chunk to TextBox5, which serves as the shared reply buffer.
' Timer10_Tick, Timer11_Tick and Timer15_Tick each advance their own counter (c8, c9, c13) once
' per tick. They alternate between sending an "nvram get" command and, on the next tick, cutting
' that key's value out of TextBox5 up to the following "admin@router" text and mapping it onto
' combo boxes, check boxes, radio buttons or text boxes. Each sequence ends with "nvram commit"
' and a step that disables its timer and resets its counter, and any exception stops the timer
' with a prompt to connect. Button10_Click pings the address in TextBox1.
Imports System.IO.Ports
Imports System.Data.SqlClient

Imports System.Data.OleDb
Imports System.Net.Sockets
Imports System.Text


Imports System.Drawing.Drawing2D

Imports System.Threading

Namespace WindowsApp1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stream of the current connection. Button1_Click replaces it and Timer2_Tick reads from it,
    ''' so it stays Nothing until the first CONECTAR gets past creating the TCPcontroller.
    ''' </summary>
    Dim flusso As NetworkStream

    ''' <summary>
    ''' TextBox1 holds the address used both for the connection in Button1_Click and for the ping in
    ''' Button10_Click, and it is saved to My.Settings.Accesip. TextBox2 holds the port, which CInt
    ''' must be able to convert, or the connection attempt goes to the Catch.
    ''' </summary>
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox1 As TextBox
    ''' <summary>
    ''' Timer2 polls the socket and appends whatever arrived to TextBox5, the buffer that every read
    ''' routine in this file parses.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    ''' <summary>
    ''' CheckBox18 to CheckBox20 act as a group for wl0_crypto. Step 4 of Timer10_Tick checks
    ''' exactly one of them for tkip, aes or tkip+aes and leaves all three as they were for any
    ''' other reply.
    ''' </summary>
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents CheckBox18 As CheckBox
    ''' <summary>
    ''' ComboBox3 shows wl0_security_mode, and its item order must match the indices 0 to 7 assigned
    ''' in step 2 of Timer10_Tick.
    ''' </summary>
    Friend WithEvents ComboBox3 As ComboBox
    ''' <summary>
    ''' ComboBox4 to ComboBox8 show the serial settings read by Timer11_Tick, each selected at the
    ''' device value minus one.
    ''' </summary>
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    ''' <summary>
    ''' CheckBox21 and CheckBox22 are set as an opposite pair from ser_app_en: "1" checks CheckBox21
    ''' and "0" checks CheckBox22.
    ''' </summary>
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox21 As CheckBox
    ''' <summary>
    ''' RadioButton1 and RadioButton2 reflect the wl0_authmode replies "open" and "shared".
    ''' </summary>
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    ''' <summary>
    ''' ComboBox10 shows wl0_wep_bit: item 0 for "64" and item 1 for "128".
    ''' </summary>
    Friend WithEvents ComboBox10 As ComboBox
    ''' <summary>
    ''' RadioButton4, RadioButton3, RadioButton5 and RadioButton6, in that order, stand for wl0_key
    ''' values "1" to "4". The order does not follow their numbers.
    ''' </summary>
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    ''' <summary>
    ''' CheckBox24 and CheckBox33 are set as an opposite pair from schedule_enable: "0" checks
    ''' CheckBox24 and "1" checks CheckBox33.
    ''' </summary>
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents CheckBox33 As CheckBox
    ''' <summary>
    ''' ProgressBar9, ProgressBar11 and ProgressBar13 track Timer10, Timer11 and Timer15. Each ends
    ''' a finished read back at 0.
    ''' </summary>
    Friend WithEvents ProgressBar9 As ProgressBar
    Friend WithEvents ProgressBar11 As ProgressBar
    Friend WithEvents ProgressBar13 As ProgressBar

    ''' <summary>
    ''' Reads the wireless security settings as a 31-step sequence driven by c8, one step per tick.
    ''' Odd steps up to 23 send "nvram get" for one key, and the even step after each parses the
    ''' reply that Timer2_Tick appended to TextBox5 in between, so the tick interval must leave time
    ''' for the answer to arrive. Step 25 clears TextBox5, steps 26 to 29 read wl0_key and
    ''' wl0_wep_bit, 30 sends "nvram commit" and 31 stops the timer.
    ''' </summary>
    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        ' The counter is advanced before the checks, so the first tick after enabling runs step 1
        ' only if c8 was 0.
        c8 = c8 + 1
        Try

            ' Step 1 only sends. Chr(13) ends the command line, and nothing is parsed until the
            ' next tick.
            If c8 = 1 Then
                client.send("nvram get wl0_security_mode" & Chr(13))
            ElseIf c8 = 2 Then

                Dim statoricevuto As String

                Dim str As String
                str = "wl0_security_mode"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                ' This is the parsing pattern used by every parse step below. Find the first
                ' occurrence of the key in the lower-cased buffer, skip the key and one more
                ' character, take everything up to the next "admin@router" and trim it. Because
                ' the first match wins, the key must not appear earlier in TextBox5 than the reply
                ' being read.
                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                ' If the key is missing, IndexOf gives -1 and startIndex becomes exactly
                ' str.Length, which the next test rejects. A key found at index 0 gives str.Length
                ' + 1 and passes. For "wl0_security_mode" (17 characters) found at index 40,
                ' startIndex is 40 + 17 + 1 = 58.
                startIndex = startIndex + str.Length + 1

                ' Only a found key gets past this test. An absent key skips parsing and leaves the
                ' controls of this step unchanged.
                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    ' The search for the end marker runs only on the text after the value's start,
                    ' so endIndex is a length counted from startIndex rather than a position in
                    ' the whole buffer.
                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    ' If "admin@router" has not yet arrived after the value, IndexOf returns -1
                    ' and the Substring below throws, which ends the read through the Catch.
                    endIndex = substring1.IndexOf(str1)

                    ' The cut comes from the original text, not the lower-cased copy, so the value
                    ' keeps its case. Indices found in the copy still apply because ToLower keeps
                    ' the length. Example: startIndex 58 and endIndex 9 take characters 58 to 66.
                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    ' Trim removes the line breaks and spaces around the value, and the exact
                    ' comparisons below depend on it.
                    statoricevuto = cut1.Trim

                    ' A "disable" reply ends the whole read at step 2. The timer stops and c8
                    ' resets, so none of the later keys are queried and the bar shows 100 only
                    ' until the message box is closed.
                    If statoricevuto = "disable" Then

                        ComboBox3.SelectedIndex = 0

                        Timer10.Enabled = False

                        c8 = 0

                        ProgressBar9.Value = 100

                        MessageBox.Show("Lectura terminada")

                        ProgressBar9.Value = 0

                    ElseIf statoricevuto = "psk" Then
                        ' The other modes map to ComboBox3 indices 1 to 7 in the order listed. An
                        ' unlisted reply leaves ComboBox3 and ProgressBar9 unchanged, and the read
                        ' continues with step 3.
                        ComboBox3.SelectedIndex = 1
                        ProgressBar9.Value = 7
                    ElseIf statoricevuto = "wpa" Then
                        ComboBox3.SelectedIndex = 2
                        ProgressBar9.Value = 7
                    ElseIf statoricevuto = "psk2" Then
                        ComboBox3.SelectedIndex = 3
                        ProgressBar9.Value = 7
                    ElseIf statoricevuto = "wpa2" Then
                        ComboBox3.SelectedIndex = 4
                        ProgressBar9.Value = 7
                    ElseIf statoricevuto = "psk psk2" Then
                        ComboBox3.SelectedIndex = 5
                        ProgressBar9.Value = 7
                    ElseIf statoricevuto = "wpa wpa2" Then
                        ComboBox3.SelectedIndex = 6
                        ProgressBar9.Value = 7
                    ElseIf statoricevuto = "wep" Then
                        ComboBox3.SelectedIndex = 7
                        ProgressBar9.Value = 7

                    End If

                End If

            ElseIf c8 = 3 Then
                ' Step 3 queries the cipher. Only reads whose mode was not "disable" get this far.
                client.send("nvram get wl0_crypto" & Chr(13))
            ElseIf c8 = 4 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_crypto"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' The comparisons are exact and case-sensitive on the original-case value, so
                    ' "TKIP" would select nothing.
                    If statoricevuto = "tkip" Then
                        CheckBox18.Checked = True
                        CheckBox19.Checked = False
                        CheckBox20.Checked = False

                    ElseIf statoricevuto = "aes" Then
                        CheckBox18.Checked = False
                        CheckBox19.Checked = True
                        CheckBox20.Checked = False

                    ElseIf statoricevuto = "tkip+aes" Then
                        CheckBox18.Checked = False
                        CheckBox19.Checked = False
                        CheckBox20.Checked = True
                    End If

                End If

                ' The bar advances even when the key was not found, because this line sits outside
                ' the If.
                ProgressBar9.Value = 14

            ElseIf c8 = 5 Then
                client.send("nvram get wl0_wpa_psk" & Chr(13))
            ElseIf c8 = 6 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_wpa_psk"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    ' The key text goes to TextBox3 exactly as received after trimming. Nothing
                    ' checks its length or content.
                    TextBox3.Text = statoricevuto

                End If

                ' Progress rises by about 7 per parsed key (7, 14, 21, 28, 35, 42, 50, 57 and so
                ' on), reaching 85 at step 24 and then 92 and 100 for the two keys read after the
                ' clear.
                ProgressBar9.Value = 21
            ElseIf c8 = 7 Then
                client.send("nvram get wl0_wpa_gtk_rekey" & Chr(13))
            ElseIf c8 = 8 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_wpa_gtk_rekey"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    ' TextBox7 receives the rekey value as text, with no numeric check.
                    TextBox7.Text = statoricevuto

                End If

                ProgressBar9.Value = 28
            ElseIf c8 = 9 Then
                client.send("nvram get wl0_radius_ipaddr" & Chr(13))
            ElseIf c8 = 10 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_radius_ipaddr"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    ' The RADIUS address, port and key read in steps 10, 12 and 14 go to
                    ' TextBox17, TextBox18 and TextBox19 as plain text.
                    TextBox17.Text = statoricevuto

                End If

                ProgressBar9.Value = 35
            ElseIf c8 = 11 Then
                client.send("nvram get wl0_radius_port" & Chr(13))
            ElseIf c8 = 12 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_radius_port"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    TextBox18.Text = statoricevuto

                End If

                ProgressBar9.Value = 42
            ElseIf c8 = 13 Then
                client.send("nvram get wl0_radius_key" & Chr(13))
            ElseIf c8 = 14 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_radius_key"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    TextBox19.Text = statoricevuto

                End If

                ProgressBar9.Value = 50
            ElseIf c8 = 15 Then
                client.send("nvram get wl0_key1" & Chr(13))
            ElseIf c8 = 16 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_key1"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    ' wl0_key1 to wl0_key4 fill TextBox20 to TextBox23 in steps 16, 18, 20 and 22.
                    TextBox20.Text = statoricevuto

                End If

                ProgressBar9.Value = 57
            ElseIf c8 = 17 Then
                client.send("nvram get wl0_key2" & Chr(13))
            ElseIf c8 = 18 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_key2"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    TextBox21.Text = statoricevuto

                End If

                ProgressBar9.Value = 64
            ElseIf c8 = 19 Then
                client.send("nvram get wl0_key3" & Chr(13))
            ElseIf c8 = 20 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_key3"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    TextBox22.Text = statoricevuto

                End If

                ProgressBar9.Value = 71
            ElseIf c8 = 21 Then
                client.send("nvram get wl0_key4" & Chr(13))
            ElseIf c8 = 22 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_key4"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim
                    TextBox23.Text = statoricevuto

                End If

                ProgressBar9.Value = 78
            ElseIf c8 = 23 Then
                client.send("nvram get wl0_authmode" & Chr(13))
            ElseIf c8 = 24 Then
                Dim statoricevuto As String

                Dim str As String
                str = "wl0_authmode"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' "open" selects RadioButton1 and "shared" selects RadioButton2. Any other
                    ' reply leaves both as they were.
                    If statoricevuto = "open" Then
                        RadioButton1.Checked = True
                    ElseIf statoricevuto = "shared" Then
                        RadioButton2.Checked = True

                    End If

                End If

                ProgressBar9.Value = 85

            ElseIf c8 = 25 Then
                ' Step 25 empties the buffer so that the search at step 27 sees only text that
                ' arrived after this point. The wl0_key1 to wl0_key4 replies already in the buffer
                ' begin with the same characters as wl0_key.
                TextBox5.Clear()

            ElseIf c8 = 26 Then
                client.send("nvram get wl0_key" & Chr(13))
            ElseIf c8 = 27 Then

                Dim statoricevuto As String

                Dim str As String
                ' Here the search string is the whole command text rather than the bare key name.
                ' startIndex then lands one character past the end of "nvram get wl0_key" (17
                ' characters), so the guard requires a value above 17.
                str = "nvram get wl0_key"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' Values "1" to "4" select RadioButton4, RadioButton3, RadioButton5 and
                    ' RadioButton6 respectively. Other values select none.
                    If statoricevuto = "1" Then
                        RadioButton4.Checked = True
                    ElseIf statoricevuto = "2" Then
                        RadioButton3.Checked = True

                    ElseIf statoricevuto = "3" Then
                        RadioButton5.Checked = True

                    ElseIf statoricevuto = "4" Then
                        RadioButton6.Checked = True

                    End If

                End If

                ProgressBar9.Value = 92

            ElseIf c8 = 28 Then
                client.send("nvram get wl0_wep_bit" & Chr(13))
            ElseIf c8 = 29 Then

                Dim statoricevuto As String

                Dim str As String
                str = "wl0_wep_bit"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' "64" selects ComboBox10 item 0 and "128" item 1. Other widths leave it
                    ' unchanged.
                    If statoricevuto = "64" Then
                        ComboBox10.SelectedIndex = 0
                    ElseIf statoricevuto = "128" Then
                        ComboBox10.SelectedIndex = 1

                    End If

                End If

                ' The bar reaches 100 here although two steps remain, and it stays full until step
                ' 31.
                ProgressBar9.Value = 100

            ElseIf c8 = 30 Then
                ' Step 30 sends "nvram commit", and no reply to it is parsed.
                client.send("nvram commit" & Chr(13))
            ElseIf c8 = 31 Then

                ' Step 31 ends a normal read. Disabling the timer before the blocking
                ' MessageBox.Show keeps further ticks from running while the message is open, and
                ' resetting c8 makes the next enable start at step 1.
                Timer10.Enabled = False

                c8 = 0

                MessageBox.Show("Lectura terminada")

                ' The bar returns to 0 only after the message box is closed.
                ProgressBar9.Value = 0

            End If
        Catch ex As Exception
            ' Any failure stops Timer10 and shows the same prompt to connect. This includes no
            ' client, an end marker not found, or an index out of range; the counter keeps its
            ' value here.
            Timer10.Enabled = False
            MessageBox.Show("CONECTAR PARA PODER LEER")

        End Try
    End Sub

    ''' <summary>
    ''' Reads the serial gateway settings. Odd steps send and also advance ProgressBar11, even steps
    ''' parse, 15 sends "nvram commit" and 16 ends the read. It uses the same key/prompt parsing as
    ''' Timer10_Tick. TextBox5 is not cleared here but by Button18 before each read, so a repeated
    ''' read in the same session finds only its own reply for each key.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        ' Uses the same one-step-per-tick scheme as Timer10_Tick, driven by c9.
        c9 = c9 + 1

        Try

            If c9 = 1 Then

                ' The reply to this command is expected in TextBox5 by the next tick, when step 2
                ' parses it.
                client.send("nvram get ser_app_en" & Chr(13))
                ProgressBar11.Value = 7
            ElseIf c9 = 2 Then
                Dim statoricevuto As String

                Dim str As String
                str = "ser_app_en"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' A "0" reply ends the read at step 2, as "disable" does in Timer10_Tick. The
                    ' timer stops, c9 resets and no serial parameters are queried.
                    If statoricevuto = "0" Then
                        CheckBox21.Checked = False
                        CheckBox22.Checked = True

                        Timer11.Enabled = False

                        c9 = 0

                        ProgressBar11.Value = 100

                        MessageBox.Show("Lectura terminada")

                        ProgressBar11.Value = 0

                    ElseIf statoricevuto = "1" Then
                        ' "1" checks CheckBox21 and the read continues. Any other value leaves
                        ' both boxes and the bar unchanged, and the read still goes on to step 3.
                        CheckBox21.Checked = True
                        CheckBox22.Checked = False

                        ProgressBar11.Value = 14
                    End If

                End If
            ElseIf c9 = 3 Then

                client.send("nvram get ser_baudrate1" & Chr(13))
                ProgressBar11.Value = 21
            ElseIf c9 = 4 Then

                Dim statoricevuto As String

                Dim str As String
                str = "ser_baudrate1"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' Values "1" to "10" select ComboBox4 at the value minus one; for example, "7"
                    ' selects index 6. The list needs at least ten items, or setting SelectedIndex
                    ' throws and the Catch ends the read.
                    If statoricevuto = "1" Then
                        ComboBox4.SelectedIndex = 0
                    ElseIf statoricevuto = "2" Then
                        ComboBox4.SelectedIndex = 1
                    ElseIf statoricevuto = "3" Then
                        ComboBox4.SelectedIndex = 2
                    ElseIf statoricevuto = "4" Then
                        ComboBox4.SelectedIndex = 3
                    ElseIf statoricevuto = "5" Then
                        ComboBox4.SelectedIndex = 4
                    ElseIf statoricevuto = "6" Then
                        ComboBox4.SelectedIndex = 5
                    ElseIf statoricevuto = "7" Then
                        ComboBox4.SelectedIndex = 6
                    ElseIf statoricevuto = "8" Then
                        ComboBox4.SelectedIndex = 7

                    ElseIf statoricevuto = "9" Then
                        ComboBox4.SelectedIndex = 8
                    ElseIf statoricevuto = "10" Then
                        ComboBox4.SelectedIndex = 9
                    End If

                End If

                ProgressBar11.Value = 28

            ElseIf c9 = 5 Then

                client.send("nvram get ser_databit1" & Chr(13))
                ProgressBar11.Value = 35
            ElseIf c9 = 6 Then

                Dim statoricevuto As String

                Dim str As String
                str = "ser_databit1"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' The same value-minus-one rule applies, with four accepted values for
                    ' ComboBox5.
                    If statoricevuto = "1" Then
                        ComboBox5.SelectedIndex = 0
                    ElseIf statoricevuto = "2" Then
                        ComboBox5.SelectedIndex = 1
                    ElseIf statoricevuto = "3" Then
                        ComboBox5.SelectedIndex = 2
                    ElseIf statoricevuto = "4" Then
                        ComboBox5.SelectedIndex = 3
                    End If

                End If

                ProgressBar11.Value = 42
            ElseIf c9 = 7 Then

                client.send("nvram get ser_stopbit1" & Chr(13))
                ProgressBar11.Value = 49
            ElseIf c9 = 8 Then

                Dim statoricevuto As String

                Dim str As String
                str = "ser_stopbit1"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' ComboBox6 accepts only "1" or "2", giving index 0 or 1.
                    If statoricevuto = "1" Then
                        ComboBox6.SelectedIndex = 0
                    ElseIf statoricevuto = "2" Then
                        ComboBox6.SelectedIndex = 1

                    End If

                End If

                ProgressBar11.Value = 56
            ElseIf c9 = 9 Then

                client.send("nvram get ser_parity1" & Chr(13))
                ProgressBar11.Value = 63
            ElseIf c9 = 10 Then

                Dim statoricevuto As String

                Dim str As String
                str = "ser_parity1"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' ComboBox7 here and ComboBox8 at step 12 each take "1" to "3", giving indices
                    ' 0 to 2.
                    If statoricevuto = "1" Then
                        ComboBox7.SelectedIndex = 0
                    ElseIf statoricevuto = "2" Then
                        ComboBox7.SelectedIndex = 1
                    ElseIf statoricevuto = "3" Then
                        ComboBox7.SelectedIndex = 2

                    End If

                End If

                ProgressBar11.Value = 70
            ElseIf c9 = 11 Then

                client.send("nvram get ser_flowcontrol1" & Chr(13))
                ProgressBar11.Value = 77

            ElseIf c9 = 12 Then

                Dim statoricevuto As String

                Dim str As String
                str = "ser_flowcontrol1"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    If statoricevuto = "1" Then
                        ComboBox8.SelectedIndex = 0
                    ElseIf statoricevuto = "2" Then
                        ComboBox8.SelectedIndex = 1
                    ElseIf statoricevuto = "3" Then
                        ComboBox8.SelectedIndex = 2

                    End If

                End If

                ProgressBar11.Value = 84
            ElseIf c9 = 13 Then

                client.send("nvram get ser_tcpsvr_listen_port" & Chr(13))
                ProgressBar11.Value = 91

            ElseIf c9 = 14 Then

                Dim statoricevuto As String

                Dim str As String
                str = "ser_tcpsvr_listen_port"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' The listen port is shown as received. Nothing checks that it is numeric.
                    TextBox24.Text = statoricevuto

                End If

                ' The bar reaches 100 at step 14, while step 15 still commits and step 16 closes
                ' the read.
                ProgressBar11.Value = 100
            ElseIf c9 = 15 Then

                client.send("nvram commit" & Chr(13))

            ElseIf c9 = 16 Then

                ' The timer is disabled before the blocking message box so that no tick runs while
                ' it is open, and c9 is reset so the next read starts at step 1.
                Timer11.Enabled = False

                c9 = 0

                MessageBox.Show("Lectura terminada")

                ProgressBar11.Value = 0

            End If

        Catch ex As Exception
            ' Any exception stops Timer11 with the prompt to connect, as in Timer10_Tick.
            Timer11.Enabled = False
            MessageBox.Show("CONECTAR PARA PODER LEER")

        End Try

    End Sub

    ''' <summary>
    ''' Reads the schedule settings in six steps: 1 and 3 send, 2 and 4 parse, 5 sends "nvram
    ''' commit" and 6 ends the read. Progress goes 30, 60, 90, 100 and back to 0. As in
    ''' Timer11_Tick, TextBox5 is not cleared here but by Button24 before each read, so a repeated
    ''' read finds only its own reply for each key.
    ''' </summary>
    Private Sub Timer15_Tick(sender As Object, e As EventArgs) Handles Timer15.Tick
        ' Uses the same scheme as the other read timers, driven by c13.
        c13 = c13 + 1

        Try

            If c13 = 1 Then

                client.send("nvram get schedule_enable" & Chr(13))
                ProgressBar13.Value = 30

            ElseIf c13 = 2 Then

                Dim statoricevuto As String

                Dim str As String
                str = "schedule_enable"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' "0" checks CheckBox24 and "1" checks CheckBox33, clearing the other each
                    ' time. Other replies change neither box.
                    If statoricevuto = "0" Then
                        CheckBox24.Checked = True
                        CheckBox33.Checked = False

                    ElseIf statoricevuto = "1" Then
                        CheckBox24.Checked = False
                        CheckBox33.Checked = True
                    End If

                End If

                ProgressBar13.Value = 60

            ElseIf c13 = 3 Then

                client.send("nvram get schedule_time" & Chr(13))
                ProgressBar13.Value = 90

            ElseIf c13 = 4 Then

                Dim statoricevuto As String

                Dim str As String
                str = "schedule_time"

                Dim str1 As String
                str1 = "admin@router"

                Dim startIndex As Int16

                startIndex = TextBox5.Text.ToLower.IndexOf(str)

                startIndex = startIndex + str.Length + 1

                If startIndex > str.Length Then

                    Dim endIndex As Int16 = 0

                    Dim substring1 As String
                    Dim cut1 As String

                    substring1 = TextBox5.Text.ToLower.Substring(startIndex, TextBox5.Text.Length - startIndex)

                    endIndex = substring1.IndexOf(str1)

                    cut1 = TextBox5.Text.Substring(startIndex, endIndex)

                    statoricevuto = cut1.Trim

                    ' schedule_time is copied into TextBox13 as one string, without being split
                    ' into parts.
                    TextBox13.Text = statoricevuto

                End If

                ProgressBar13.Value = 100

            ElseIf c13 = 5 Then

                ' Step 5 sends "nvram commit", and no reply to it is parsed.
                client.send("nvram commit" & Chr(13))

            ElseIf c13 = 6 Then

                ' The timer is disabled before the blocking message box, and c13 is reset so the
                ' next read starts at step 1.
                Timer15.Enabled = False

                c13 = 0

                MessageBox.Show("Lectura terminada")

                ProgressBar13.Value = 0

            End If

        Catch ex As Exception
            ' Any exception stops Timer15 with the prompt to connect.
            Timer15.Enabled = False
            MessageBox.Show("CONECTAR PARA PODER LEER")

        End Try
    End Sub

    ''' <summary>
    ''' Connects to the address in TextBox1 at the port in TextBox2, starts reception and then saves
    ''' the address to the application settings.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Clearing the buffer drops replies from an earlier session, so that the read routines
            ' cannot find stale values. c is set back to 0 before Timer1 is enabled.
            TextBox5.Clear()
            c = 0
            ' If CInt cannot convert the port text or the connection fails, the rest of the Try is
            ' skipped and the timers are not started.
            client = New TCPcontroller(TextBox1.Text, CInt(TextBox2.Text))

            ' The stream must exist before Timer2 starts, since Timer2_Tick reads from it on every
            ' tick. The stream of an earlier CONECTAR is closed first, and its connection with it.
            If flusso IsNot Nothing Then flusso.Close()
            flusso = client.client.GetStream
            Timer2.Start()
            ' Started after Timer2, so that on each shared tick Timer2 takes in the last reply
            ' before Timer1 parses it.
            Timer1.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' These lines sit after the Try, so they run whether or not connecting succeeded. Save
        ' writes the settings, and Reload reads them back from storage.
        My.Settings.Accesip = TextBox1.Text
        My.Settings.Accesuser = "admin"
        My.Settings.Accespassword = "<router-password>"
        My.Settings.Save()
        My.Settings.Reload()

    End Sub

    ''' <summary>
    ''' Moves whatever the socket has received into TextBox5 on each tick. All parsing in this file
    ''' reads from that text, never from the stream directly.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Try

            ' Available is the number of bytes already received and waiting. Checking it first
            ' means Read is called only when data is there, so the tick does not block the form
            ' waiting for input.
            If client.client.Available > 0 Then

                ' The upper bound Available - 1 sizes the array to exactly Available bytes; for
                ' example, 120 waiting bytes give indices 0 to 119.
                Dim ricezione(client.client.Available - 1) As Byte
                flusso.Read(ricezione, 0, ricezione.Length)
                Dim rin As String = Encoding.UTF8.GetString(ricezione)
                ' Each chunk is appended after a line break. The parse steps depend on Trim to
                ' remove such breaks around a value.
                TextBox5.Text &= vbCrLf & rin

            End If

        Catch ex As Exception
            ' An error is reported without stopping Timer2.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Try

            Dim Reply As System.Net.NetworkInformation.PingReply

            Dim PingSender = New System.Net.NetworkInformation.Ping

            ' The ping waits at most 1000 ms. Reply.Status is shown by name, for example Success
            ' or TimedOut.
            Reply = PingSender.Send(TextBox1.Text, 1000)

            MessageBox.Show(Reply.Status.ToString())

        Catch ex As Exception
            ' Any exception from Ping.Send, such as a host name that cannot be resolved or empty
            ' text, is reported as an incorrect IP.
            MessageBox.Show("IP INCORRECTA")

        End Try
    End Sub
End Class
End Namespace
