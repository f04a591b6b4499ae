Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test's body on one UI thread (the program's default form instances are per thread), and
''' answers the modal dialogs the program opens: message boxes, InputBox and the program's own dialogs.
''' Answers queued with Answer() are taken in order; a dialog with no queued answer is closed (a message
''' box with OK, any other dialog with Cancel). Every message box text is kept in Messages.
''' </summary>
Public NotInheritable Class Ui
    Public Shared ReadOnly Messages As New List(Of String)
    Private Shared ReadOnly Answers As New Queue(Of Object)
    Private Shared ReadOnly Errors As New List(Of Exception)
    Private Shared ReadOnly Handled As New HashSet(Of Form)
    Private Shared Marshal As Control = StartUiThread()
    Private Const TestTimeoutSeconds As Integer = 180

    Private Shared Function StartUiThread() As Control
        Dim ready As New ManualResetEventSlim()
        Dim target As Control = Nothing
        Dim th As New Thread(
            Sub()
                AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                ' The program's server addresses point at the stand-in started by test.sh, never at the
                ' addresses the code names.
                Global.NORSALIX.My.MySettings.Default("公司線路位址") = Db.Server
                Global.NORSALIX.My.MySettings.Default("測試線路位址") = Db.Server
                Global.NORSALIX.My.MySettings.Default("更新位址") = New Uri(IO.Path.GetTempPath()).AbsoluteUri
                ' The prints write to the user's Desktop, as on the office's computers.
                IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                target = New Control()
                target.CreateControl()
                Dim watcher As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler watcher.Tick, AddressOf AnswerDialogs
                watcher.Start()
                ready.Set()
                Application.Run()
            End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.IsBackground = True
        th.Start()
        ready.Wait()
        Return target
    End Function

    ''' <summary>Runs a test body on the UI thread after closing what the previous test left open.</summary>
    Public Shared Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Dim running = Marshal.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    Reset()
                    body()
                    If Errors.Count > 0 Then failure = Errors(0)
                Catch ex As Exception
                    failure = ex
                End Try
                Reset()
            End Sub))
        If Not running.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(TestTimeoutSeconds)) Then
            ' The UI thread is stuck: leave it and give the next tests a new one.
            Marshal = StartUiThread()
            Throw New TimeoutException("test did not end in " & TestTimeoutSeconds & " s")
        End If
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Shared Sub Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        For Each p In GetType(Global.NORSALIX.My.MyProject.MyForms).GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If GetType(Form).IsAssignableFrom(p.FieldType) Then p.SetValue(Global.NORSALIX.My.MyProject.Forms, Nothing)
        Next
        Messages.Clear()
        Answers.Clear()
        Errors.Clear()
        Handled.Clear()
    End Sub

    ''' <summary>Queues answers: a MsgBoxResult for a message box, a String typed into an InputBox,
    ''' an Action(Of Form) that fills and closes one of the program's own dialogs.</summary>
    Public Shared Sub Answer(ParamArray replies() As Object)
        For Each r In replies
            Answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>Raises a control's event the way a user's action does, through its protected On… method
    ''' (e.g. Raise(label, "OnClick", EventArgs.Empty)).</summary>
    Public Shared Sub Raise(target As Control, onMethod As String, args As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>Takes the exceptions the program's event handlers let escape so far (a test that
    ''' expects one checks it here; any left fail the test).</summary>
    Public Shared Function TakeErrors() As List(Of Exception)
        Dim taken = Errors.ToList()
        Errors.Clear()
        Return taken
    End Function

    ''' <summary>Pumps messages until the condition holds, or fails after the timeout.</summary>
    Public Shared Sub WaitUntil(condition As Func(Of Boolean), Optional seconds As Double = 10)
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > deadline Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Pumps messages for a while, so timers and posted work run.</summary>
    Public Shared Sub Pump(seconds As Double)
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do While DateTime.Now < deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse f.IsDisposed OrElse Handled.Contains(f) Then Continue For
            Handled.Add(f)
            ' A default instance shown again by ShowDialog is the same form: it is answered anew.
            AddHandler f.VisibleChanged, Sub(s, a) If Not f.Visible Then Handled.Remove(f)
            Dim reply As Object = If(Answers.Count > 0, Answers.Peek(), Nothing)
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(f)))
                If TypeOf reply Is MsgBoxResult Then
                    Answers.Dequeue()
                    f.DialogResult = CType(reply, DialogResult)
                Else
                    f.DialogResult = DialogResult.OK
                End If
            ElseIf f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox).Count = 1 Then
                If TypeOf reply Is String Then
                    Answers.Dequeue()
                    f.Controls.OfType(Of TextBox).Single().Text = CStr(reply)
                    f.DialogResult = DialogResult.OK
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
            ElseIf TypeOf reply Is Action(Of Form) Then
                ' Posted, so the watcher's tick ends first and can answer what the action opens.
                Answers.Dequeue()
                Marshal.BeginInvoke(reply, f)
            Else
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub
End Class
