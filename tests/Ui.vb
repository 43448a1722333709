<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every form of the test run on one thread and pumps its messages. It closes each message
''' box that the program shows, keeping its text, and accepts each file dialog with the file name
''' that the test gave the dialog, or cancels it when asked to.
''' </summary>
Public Module Ui
    Private host As Control
    Private ReadOnly shown As New List(Of String)
    Private dialogTicks As Integer
    ''' <summary>When set, the next file dialog is cancelled instead of accepted.</summary>
    Public CancelNextDialog As Boolean

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim failure As Exception = Nothing
        Dim ui As New Thread(
            Sub()
                Try
                    host = New Control()
                    host.CreateControl()
                    Dim handle = host.Handle
                    Dim watcher As New System.Windows.Forms.Timer With {.Interval = 20, .Enabled = True}
                    AddHandler watcher.Tick, AddressOf AnswerDialogs
                Catch ex As Exception
                    failure = ex
                    host = Nothing
                End Try
                ready.Set()
                If failure Is Nothing Then Application.Run()
            End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
        If failure IsNot Nothing Then Throw New Exception("the forms' thread did not start: " & failure.Message, failure)
    End Sub

    ''' <summary>Runs the action on the forms' thread and waits for it.</summary>
    Public Sub Run(action As Action)
        SyncLock shown
            If host Is Nothing Then Start()
        End SyncLock
        Dim failure As Exception = Nothing
        host.Invoke(New MethodInvoker(
            Sub()
                shown.Clear()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Opens a new form of this kind, runs the test on it and closes it.</summary>
    Public Sub WithForm(Of T As {Form, New})(test As Action(Of T))
        Run(Sub()
                Dim form As New T()
                form.Show()
                Try
                    test(form)
                Finally
                    form.Close()
                End Try
            End Sub)
    End Sub

    ''' <summary>The texts of the message boxes shown since the action began.</summary>
    Public ReadOnly Property Messages As List(Of String)
        Get
            Return shown
        End Get
    End Property

    ''' <summary>Pumps messages until the condition holds, or fails after the given seconds.</summary>
    Public Sub PumpUntil(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > limit Then Throw New TimeoutException("condition not met; messages: " & String.Join(" | ", shown))
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Pumps until a message box with this text has been shown and closed.</summary>
    Public Sub WaitForMessage(text As String, Optional seconds As Integer = 30)
        PumpUntil(Function() shown.Contains(text), seconds)
    End Sub

    ''' <summary>Clicks the button as a user does, with its tab page brought to the front first.</summary>
    Public Sub Click(button As Button)
        Front(button)
        button.PerformClick()
    End Sub

    ''' <summary>Brings the tab pages that hold the control to the front.</summary>
    Private Sub Front(control As Control)
        Dim parent As Control = control
        Do While parent IsNot Nothing
            If TypeOf parent Is TabPage Then CType(parent.Parent, TabControl).SelectedTab = parent
            parent = parent.Parent
        Loop
    End Sub

    ''' <summary>
    ''' Asserts that a user sees each of the shown controls and none of the hidden ones, each with
    ''' its tab page brought to the front.
    ''' </summary>
    Public Sub Seen(shown() As Control, Optional hidden() As Control = Nothing)
        For Each control In shown
            Front(control)
            Assert.True(control.Visible, control.Name & " is hidden")
        Next
        For Each control In If(hidden, {})
            Front(control)
            Assert.False(control.Visible, control.Name & " is shown")
        Next
    End Sub

    ''' <summary>Clicks a control that is not a button, such as a label.</summary>
    Public Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                shown.Add(CStr(text.GetValue(f)))
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" Then
                ' The file dialog fills its list after it opens; it is accepted once that is done.
                dialogTicks += 1
                If dialogTicks = 25 Then
                    dialogTicks = 0
                    If CancelNextDialog Then
                        CancelNextDialog = False
                        f.CancelButton.PerformClick()
                    Else
                        f.AcceptButton.PerformClick()
                    End If
                End If
            End If
        Next
    End Sub
End Module
