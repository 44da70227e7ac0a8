<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs again in a child process of this exe, so that Application.StartupPath is this
''' folder (where the build puts source/) and not the test runner's. The child gets a temporary
''' working folder and HOME, so a Build lands on a temporary desktop.
''' </summary>
Public Module Host
    ''' <summary>Answers for the next modal windows (message boxes, file choosers), in order; without one, a message box gets its first button.</summary>
    Public Answers As New Queue(Of Action(Of Form))
    ''' <summary>Caption and text of each modal window that was answered.</summary>
    Public Shown As New List(Of String)
    Private answered As New List(Of Form)

    <STAThread>
    Function Main(args As String()) As Integer
        Directory.CreateDirectory(Application.StartupPath & "/build") ' as the editor's build makes it
        Dim test = GetType(Host).Assembly.GetTypes().SelectMany(Function(t) t.GetMethods()).First(Function(m) m.Name = args(0))
        Try
            test.Invoke(Activator.CreateInstance(test.DeclaringType), Nothing)
            Return 0
        Catch ex As Reflection.TargetInvocationException
            Console.WriteLine(ex.InnerException)
            Return 1
        End Try
    End Function

    ''' <summary>In the test runner: runs the calling test in a child and returns True. In the child: returns False.</summary>
    Function Spawned(<Runtime.CompilerServices.CallerMemberName> Optional test As String = Nothing) As Boolean
        If Reflection.Assembly.GetEntryAssembly() Is GetType(Host).Assembly Then Return False
        Dim home = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(home & "/Desktop")
        Dim start As New ProcessStartInfo("mono", """" & New Uri(GetType(Host).Assembly.CodeBase).LocalPath & """ " & test) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = home}
        start.EnvironmentVariables("HOME") = home
        Using child = Process.Start(start)
            Dim output = child.StandardOutput.ReadToEndAsync()
            If Not child.WaitForExit(60000) Then child.Kill()
            Assert.True(child.HasExited AndAlso child.ExitCode = 0, output.Result)
        End Using
        Return True
    End Function

    Sub RunEditor(body As Action(Of WindowsAppCreator.FormDialog))
        Run(GetType(WindowsAppCreator.FormDialog), Sub(f) body(f))
    End Sub

    Sub RunDialog(body As Action(Of My_Dialog.FormDialog))
        Run(GetType(My_Dialog.FormDialog), Sub(f) body(f))
    End Sub

    ''' <summary>Starts the program from its own entry point and runs body once its main form is up, then closes what is left open.</summary>
    Private Sub Run(program As Type, body As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim started As EventHandler = Nothing
        started = Sub()
                      RemoveHandler Application.Idle, started
                      Using answer As New Timer With {.Interval = 50, .Enabled = True}
                          AddHandler answer.Tick, AddressOf AnswerModal
                          Try
                              body(Application.OpenForms(0))
                          Catch ex As Exception
                              failure = ex
                          End Try
                          For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                              f.Close()
                          Next
                      End Using
                  End Sub
        AddHandler Application.Idle, started
        program.Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub AnswerModal(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(m) m.Modal AndAlso m.Visible AndAlso Not answered.Contains(m)).ToList()
            answered.Add(f)
            AddHandler f.VisibleChanged, Sub() answered.Remove(f) ' a file chooser shows the same form again
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Shown.Add(f.Text & ": " & text?.GetValue(f))
            If Answers.Count > 0 Then
                Answers.Dequeue()(f)
            Else
                f.Controls.OfType(Of Button)().First().PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Raises LostFocus, which a menu's text box raises when the person leaves it.</summary>
    Sub LoseFocus(box As ToolStripItem)
        Raise(box, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>Calls a protected On... method, as the framework does when the event happens.</summary>
    Sub Raise(target As Object, handler As String, e As EventArgs)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>Lets the message loop run until the condition holds.</summary>
    Sub WaitFor(condition As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(10)
        Do Until condition() OrElse Date.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(condition())
    End Sub
End Module
