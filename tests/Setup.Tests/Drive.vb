Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real forms as a person would, watching them from a timer thread:
''' each step waits for its form, then acts on it; message boxes and input boxes are answered by
''' clicking their buttons, and what each message box said is kept in Messages and printed.
''' </summary>
Friend Class Script
    Private ReadOnly steps As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Public ReadOnly Messages As New List(Of String)
    Private ticker As Threading.Timer
    Private deadline As Date
    Private started As Boolean = True
    Private timedOut As Boolean

    Public Function [On](Of T As Form)(act As Action(Of T)) As Script
        Return Add(Function(f) TypeOf f Is T, Sub(f) act(CType(f, T)))
    End Function

    ''' <summary>The next message box: its text is kept and the button of that caption clicked.</summary>
    Public Function Answer(caption As String) As Script
        Return Add(Function(f) f.GetType().Name = "MessageBoxForm",
                   Sub(f)
                       Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                       Console.WriteLine("message: " & Messages.Last())
                       Click(f, caption)
                   End Sub)
    End Function

    ''' <summary>The next input box: the text is typed and OK clicked.</summary>
    Public Function Type(text As String) As Script
        Return Add(Function(f) f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox)().Any(),
                   Sub(f)
                       f.Controls.OfType(Of TextBox)().First().Text = text
                       Click(f, "OK")
                   End Sub)
    End Function

    Private Function Add(matches As Func(Of Form, Boolean), act As Action(Of Form)) As Script
        steps.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(matches, act))
        Return Me
    End Function

    Public Shared Sub Click(f As Form, caption As String)
        f.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick()
    End Sub

    ''' <summary>
    ''' Starts the forms and answers the steps as they come; every step must be reached, and the
    ''' forms must close by themselves within a minute.
    ''' </summary>
    Public Sub Run(start As Action)
        deadline = Now.AddSeconds(60)
        ticker = New Threading.Timer(AddressOf Tick, Nothing, 100, 100)
        Try
            start()
        Finally
            ticker.Dispose()
        End Try
        Assert.True(steps.Count = 0 AndAlso Not timedOut, steps.Count & " step(s) not reached, or the forms stayed open")
    End Sub

    ' Looks from a timer thread; each action runs on the forms' thread from its message loop, so
    ' that an action may open a modal dialog and the steps after it still come. A step is taken
    ' only once the action before it has begun.
    Private Sub Tick(state As Object)
        SyncLock steps
            If Not started OrElse (steps.Count = 0 AndAlso Now <= deadline) Then Return
            Dim open As List(Of Form)
            Try
                open = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).Reverse().ToList()
            Catch ex As InvalidOperationException
                Return
            End Try
            If Now > deadline Then
                timedOut = True
                open.ForEach(Sub(f) f.BeginInvoke(Sub() f.Close()))
            Else
                Dim target = open.FirstOrDefault(Function(f) steps.Peek().Key(f))
                If target IsNot Nothing Then
                    Dim act = steps.Dequeue().Value
                    started = False
                    target.BeginInvoke(Sub()
                                           started = True
                                           act(target)
                                       End Sub)
                End If
            End If
        End SyncLock
    End Sub
End Class

''' <summary>
''' The hosts as the README's start command lays them: stubs/path first on the PATH, the
''' stand-ins' log and the databases in a folder of this run, and the SQL Server stand-in. Each
''' test runs in a process of its own (InChild), whose executable has the media beside it.
''' </summary>
Friend Module Hosts
    Public ReadOnly Root As String = FindRoot()
    Public ReadOnly Work As String = If(Environment.GetEnvironmentVariable("SETUP_TESTS_WORK"),
                                        Path.Combine(Path.GetTempPath(), "setup-tests-" & Process.GetCurrentProcess().Id))
    Public ReadOnly Log As String = Path.Combine(Work, "stubs.log")
    Public ReadOnly Media As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "media")
    Public Const Database As String = "Server=localhost\SQLEXPRESS;Database=EasyPOS;UID=sa;PWD=YOUR_PASSWORD;"
    Private server As Process

    Sub New()
        Directory.CreateDirectory(Work)
        Environment.SetEnvironmentVariable("SETUP_TESTS_WORK", Work)
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Root, "stubs", "path") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("STUB_LOG", Log)
        Environment.SetEnvironmentVariable("SQLEXPRESS_DATA", Path.Combine(Work, "data"))
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() StopServer()
    End Sub

    Private Function FindRoot() As String
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(folder, "stubs"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return folder
    End Function

    ''' <summary>
    ''' In the test's own process: runs the calling test again as `mono Setup.Tests.exe CLASS
    ''' TEST` and returns what it printed, once it ended by itself; unless the test ends the
    ''' program, it must have passed. In that child: Nothing. (Mono may fail while finalizing
    ''' forms at exit, so the exit code does not tell.)
    ''' </summary>
    Public Function InChild(Optional endsTheProgram As Boolean = False,
                            <Runtime.CompilerServices.CallerMemberName> Optional test As String = "") As String
        If Child.Running Then Return Nothing
        Dim testClass = New StackFrame(1).GetMethod().DeclaringType.FullName
        Dim run = Process.Start(New ProcessStartInfo("mono", "--debug """ & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Setup.Tests.exe") & """ " & testClass & " " & test) With {
                                .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output = run.StandardOutput.ReadToEndAsync()
        Dim ended = run.WaitForExit(180000)
        If Not ended Then run.Kill()
        run.WaitForExit()
        Assert.True(ended AndAlso (endsTheProgram OrElse output.Result.Contains(Child.Passed)), output.Result)
        Return output.Result
    End Function

    Public Sub StartServer()
        If server IsNot Nothing Then Return
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Root, "stubs", "SqlExpress", "bin", "SqlExpress.exe") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.BeginOutputReadLine()
        Dim waited = 0
        While New ServiceProcess.ServiceController("MSSQL$SQLEXPRESS").Status <> System.ServiceProcess.ServiceControllerStatus.Running AndAlso waited < 30
            Thread.Sleep(200)
            waited += 1
        End While
    End Sub

    Public Sub StopServer()
        If server Is Nothing Then Return
        server.Kill()
        server.WaitForExit()
        server = Nothing
        SqlConnection.ClearAllPools()
    End Sub

    ''' <summary>The master database as the media's install2.bat makes it, or none.</summary>
    Public Sub FreshDatabase(Optional exists As Boolean = True)
        SqlConnection.ClearAllPools()
        File.Delete(Path.Combine(Work, "data", "easypos.sqlite"))
        If exists Then Process.Start(New ProcessStartInfo(Path.Combine(Media, "install2.bat")) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ''' <summary>Runs SQL through the stand-in as the program does; values go in as @p0, @p1...</summary>
    Public Function Query(sql As String, ParamArray values As Object()) As List(Of Object())
        Dim rows As New List(Of Object())
        Using conn As New SqlConnection(Database)
            conn.Open()
            Dim command As New SqlCommand(sql, conn)
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Using reader = command.ExecuteReader()
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    rows.Add(row)
                End While
            End Using
        End Using
        Return rows
    End Function

    ''' <summary>Shows the form modally, then disposes of it (Mono fails finalizing a form left undisposed).</summary>
    Public Function Shown(form As Form) As Action
        Return Sub()
                   Using form
                       form.ShowDialog()
                   End Using
               End Sub
    End Function

    Public Function Logged() As String
        Return If(File.Exists(Log), File.ReadAllText(Log), "")
    End Function

    Public Sub ClearRegistry()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Zennetor\POSitron", False)
    End Sub
End Module
