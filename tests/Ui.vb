<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs the program's forms on one thread with a message loop, as the program's main
''' thread does, answers the modal dialogs the program opens and records what they said.
''' </summary>
Public Module Ui

    Private uiThread As Thread
    Private marshal As Control
    Private stopping As Boolean

    ''' <summary>The text of each modal dialog answered, its title first.</summary>
    Public ReadOnly Dialogs As New List(Of String)

    ''' <summary>Exceptions the program's event handlers let out.</summary>
    Public ReadOnly Errors As New List(Of Exception)

    ''' <summary>The button pressed on the next modal dialogs.</summary>
    Public Answer As String = "OK"

    ''' <summary>
    ''' A new program thread, as a new run of the program has: its own default form instances.
    ''' </summary>
    Public Sub Restart()
        If uiThread IsNot Nothing Then
            marshal.BeginInvoke(Sub() stopping = True)
            uiThread.Join(5000)
        End If
        Start()
    End Sub

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        stopping = False
        uiThread = New Thread(
            Sub()
                AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                marshal = New Control()
                marshal.CreateControl()
                Dim closer As New Windows.Forms.Timer With {.Interval = 200}
                AddHandler closer.Tick, AddressOf AnswerDialogs
                closer.Start()
                ready.Set()
                ' Under Mono, Application.ExitThread posts its quit to the first UI thread only, so a
                ' later thread's Application.Run never ended and its closer answered other threads'
                ' dialogs; this loop ends on Restart's flag.
                Do Until stopping
                    Application.DoEvents()
                    Thread.Sleep(5)
                Loop
            End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs the action on the program's thread and hands back what it threw.</summary>
    Public Sub Run(ByVal action As Action)
        If uiThread Is Nothing Then Start()
        Dim thrown As Exception = Nothing
        marshal.Invoke(Sub()
                           Try
                               action()
                           Catch ex As Exception
                               thrown = ex
                           End Try
                       End Sub)
        If thrown IsNot Nothing Then Throw New InvalidOperationException(thrown.ToString(), thrown)
    End Sub

    Public Function Run(Of T)(ByVal getter As Func(Of T)) As T
        Dim result As T = Nothing
        Run(Sub() result = getter())
        Return result
    End Function

    ''' <summary>Lets the program's timers run until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            If Run(condition) Then Return True
            Thread.Sleep(100)
        Loop While Now < until
        Return False
    End Function

    ''' <summary>Holds Ctrl down or lets it go, as Mono's X11 keyboard state that Control.ModifierKeys reads.</summary>
    Public Sub HoldCtrl(ByVal down As Boolean)
        Dim x11 As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim keyboard As Object = x11.GetField("Keyboard", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim state As Byte() = DirectCast(keyboard.GetType().GetField("key_state_table", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(keyboard), Byte())
        state(Keys.ControlKey) = If(down, CByte(&H80), CByte(0))
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal Then Continue For
            Dim message = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dialogs.Add(f.Text & ": " & If(message IsNot Nothing, CStr(message.GetValue(f)), String.Join(" ", Texts(f))))
            Dim button As Button = Buttons(f).FirstOrDefault(Function(b) b.Text.Replace("&", "").Equals(Answer, StringComparison.OrdinalIgnoreCase))
            If button IsNot Nothing Then button.PerformClick()
            If f.Visible Then f.Close()
        Next
    End Sub

    Private Function Texts(ByVal parent As Control) As IEnumerable(Of String)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c.Text}.Concat(Texts(c)))
    End Function

    Private Function Buttons(ByVal parent As Control) As IEnumerable(Of Button)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) If(TypeOf c Is Button, {DirectCast(c, Button)}, Enumerable.Empty(Of Button)()).Concat(Buttons(c)))
    End Function

End Module
