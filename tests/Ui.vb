Imports System.Collections.Concurrent
Imports System.IO
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs the program's forms on one long-lived UI thread, as the program does, and answers the
''' message boxes and dialogs that its code opens while a test runs.
''' </summary>
Friend Module Ui

    ''' <summary>Texts of the message boxes shown during the last Run, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button each message box gets: OK unless the test says otherwise.</summary>
    Public Answer As DialogResult = DialogResult.OK
    ''' <summary>Names of the other modal forms opened during the last Run.</summary>
    Public ReadOnly Dialogs As New List(Of String)
    ''' <summary>Called with each such form; without a handler the form is closed.</summary>
    Public OnDialog As Action(Of Form)

    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly handled As New HashSet(Of Form)
    Private uiThread As Thread

    ''' <summary>Runs the action on the UI thread and waits for it.</summary>
    Public Sub Run(ByVal action As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(AddressOf [Loop])
                uiThread.IsBackground = True
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Messages.Clear()
        Dialogs.Clear()
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             action()
                             Application.DoEvents()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The form did not come back within a minute.")
        End Using
        Answer = DialogResult.OK
        OnDialog = Nothing
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Sub [Loop]()
        ' Under Mono a timer started on a thread that has no message queue yet waits in a list of
        ' all threads, and the next thread that activates a window takes it over, a second UI
        ' thread too. DoEvents gives this thread its queue first, so the timer stays on it.
        Application.DoEvents()
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf AnswerDialogs
        timer.Start()
        For Each action As Action In work.GetConsumingEnumerable()
            action()
        Next
    End Sub

    ''' <summary>Answers the dialogs of the calling UI thread; a second UI thread's timer may call it at the same time.</summary>
    Public Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        SyncLock handled
            AnswerOwnDialogs()
        End SyncLock
    End Sub

    Private Sub AnswerOwnDialogs()
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not form.Visible OrElse form.InvokeRequired Then Continue For
            If form.GetType().Name = "MessageBoxForm" Then
                If handled.Add(form) Then Messages.Add(CStr(form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)))
                ' Answered on every tick until it closes.
                form.DialogResult = Answer
            ElseIf form.Modal AndAlso handled.Add(form) Then
                Dialogs.Add(form.Name)
                ' Run after this tick, so that message boxes the handler opens are answered too.
                Dim handler As Action(Of Form) = If(OnDialog, Sub(f) f.Close())
                form.BeginInvoke(handler, form)
            End If
        Next
    End Sub

    ''' <summary>Shows the form and waits until its Load has run, as Mono loads it once it is mapped.</summary>
    Public Sub Open(ByVal form As Form)
        Dim loaded As Boolean = False
        AddHandler form.Load, Sub() loaded = True
        form.Show()
        Dim until As Date = Now.AddSeconds(30)
        While Not loaded AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Application.DoEvents()
    End Sub

    ''' <summary>Writes a file in Shift-JIS, as the program's own files are.</summary>
    Public Sub WriteSjis(ByVal path As String, ByVal ParamArray lines As String())
        Directory.CreateDirectory(System.IO.Path.GetDirectoryName(path))
        File.WriteAllLines(path, lines, Publics.Share.Util.Common.ENCODING)
    End Sub

    ''' <summary>Today's log file of the program.</summary>
    Public Function TodaysLog() As String
        Dim logPath As String = System.IO.Path.Combine("log", Now.ToString("yyyyMM"), Now.ToString("yyyyMMdd") & "_WM.log")
        Return If(File.Exists(logPath), File.ReadAllText(logPath, Publics.Share.Util.Common.ENCODING), "")
    End Function

End Module
