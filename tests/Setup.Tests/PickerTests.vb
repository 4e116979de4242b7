Imports Microsoft.Win32

''' <summary>Start, the component picker and the installs it runs itself.</summary>
Public Class PickerTests
    ''' <summary>
    ''' Registry subkey under HKEY_CURRENT_USER whose "posloc" and "webloc" values the tests write,
    ''' clear through ClearRegistry and read back.
    ''' </summary>
    Const Key As String = "SOFTWARE\Zennetor\POSitron"

    ''' <summary>
    ''' Runs the queued script steps against a new StatupOptions passed through Shown, and returns
    ''' the same script so callers can assert on its recorded Messages after the picker closes.
    ''' </summary>
    Private Shared Function Picker(script As Script) As Script
        script.Run(Shown(New StatupOptions()))
        Return script
    End Function

    ''' <summary>
    ''' Sets the three install checkboxes in the order database, Windows, web, so each test states
    ''' the exact tick set before clicking Install.
    ''' </summary>
    Private Shared Sub Tick(picker As StatupOptions, database As Boolean, windows As Boolean, web As Boolean)
        picker.install_database.Checked = database
        picker.install_windows.Checked = windows
        picker.install_web.Checked = web
    End Sub

    <Fact>
    Public Sub Main_ShowsTheSplashThatClosesItself_ThenThePickerAtItsBounds()
        ' Every test returns at once when InChild() yields a value, so its body runs only when
        ' InChild() yields Nothing.
        If InChild() IsNot Nothing Then Return
        ' Bounds come from a fresh Intro built before Main runs, so the assertion ties the
        ' picker's placement to the splash's default bounds.
        Dim splash = New Intro().Bounds
        Dim splashOpen = True, bounds As Drawing.Rectangle
        Call New Script().On(Of StatupOptions)(Sub(p)
                                              ' Sampled when the picker is handled, so a True here
                                              ' means the splash was still open after the picker
                                              ' appeared.
                                              splashOpen = Application.OpenForms.OfType(Of Intro)().Any()
                                              bounds = p.Bounds
                                              p.Close()
                                          End Sub).Run(AddressOf mainModule.Main)
        Assert.False(splashOpen)
        Assert.Equal(splash, bounds)
    End Sub

    <Fact>
    Public Sub Load_ShowsWhatIsInstalled_AndUnticksIt()
        If InChild() IsNot Nothing Then Return
        ClearRegistry()
        StartServer()
        FreshDatabase(exists:=False)
        ' Each entry holds five flags: the three installed labels' visibility, then whether the
        ' database and Windows install boxes are ticked; the web box is not recorded.
        Dim seen As New List(Of Boolean())
        Dim look = Sub() Picker(New Script().On(Of StatupOptions)(Sub(p)
                                                                      seen.Add({p.installed_database.Visible, p.installed_windows.Visible, p.installed_web.Visible,
                                                                                p.install_database.Checked, p.install_windows.Checked})
                                                                      p.Close()
                                                                  End Sub))
        look()
        ' Second look: only "posloc" exists, so the expected row {False, True, False, True, False}
        ' shows the Windows label and the Windows box unticked.
        Registry.CurrentUser.CreateSubKey(Key).SetValue("posloc", "c:\POSitron")
        look()
        Registry.CurrentUser.CreateSubKey(Key).SetValue("webloc", "c:\Webshop")
        ' Third look: "webloc" and an existing database make every label visible and both recorded
        ' boxes unticked.
        FreshDatabase()
        look()
        Assert.Equal({False, False, False, True, True}, seen(0))
        Assert.Equal({False, True, False, True, False}, seen(1))
        Assert.Equal({True, True, True, False, False}, seen(2))
    End Sub

    <Fact>
    Public Sub TickingAFoundComponent_Warns_AndNoUnticksIt()
        If InChild() IsNot Nothing Then Return
        ClearRegistry()
        StartServer()
        FreshDatabase()
        Dim ticked = True
        ' Ticking the database box when the database already exists raises a warning; answering
        ' "No" must leave the box unticked.
        Dim script = Picker(New Script().On(Of StatupOptions)(Sub(p) p.install_database.Checked = True).
                            Answer("No").
                            On(Of StatupOptions)(Sub(p)
                                                     ticked = p.install_database.Checked
                                                     p.Close()
                                                 End Sub))
        Assert.Contains("Re-installing may not be necessary.", script.Messages(0))
        Assert.False(ticked)
    End Sub

    <Fact>
    Public Sub Install_WithNothingTicked_SaysSo()
        If InChild() IsNot Nothing Then Return
        ' With all three boxes cleared, Install shows exactly one message, answered "OK", and
        ' nothing else.
        Dim script = Picker(New Script().On(Of StatupOptions)(Sub(p)
                                                                  Tick(p, False, False, False)
                                                                  p.installbutton.PerformClick()
                                                              End Sub).
                            Answer("OK").
                            On(Of StatupOptions)(Sub(p) p.Close()))
        Assert.Equal({"Nothing to install!"}, script.Messages)
    End Sub

    <Fact>
    Public Sub Install_WebShop_WritesWebloc_RunsTheInstallersWithTheDomain()
        If InChild() IsNot Nothing Then Return
        ClearRegistry()
        File.Delete(Log)
        Dim labelShown = False
        ' Ticking only the web shop queues a typed domain, "OK" for the completion message, then
        ' "No" to stay in the picker.
        Dim script = Picker(New Script().On(Of StatupOptions)(Sub(p)
                                                                  Tick(p, False, False, True)
                                                                  p.installbutton.PerformClick()
                                                              End Sub).
                            Type("shop.example.com").
                            Answer("OK").
                            Answer("No").
                            On(Of StatupOptions)(Sub(p)
                                                     labelShown = p.installed_web.Visible
                                                     p.Close()
                                                 End Sub))
        Assert.Equal("'Web Shop' install complete.", script.Messages(0))
        Assert.True(labelShown)
        ' Install writes "webloc" as c:\Webshop even though ClearRegistry removed it first.
        Assert.Equal("c:\Webshop", Registry.CurrentUser.OpenSubKey(Key).GetValue("webloc"))
        ' The log must hold exactly two non-empty lines: the IIS Express installer first, then the
        ' batch file with the domain appended after a comma.
        Dim lines = Logged().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, lines.Length)
        Assert.Matches("^cmd\.exe /c .*iisexpress\.msi$", lines(0))
        Assert.Matches("^cmd\.exe /c .*webinstall\.bat,shop\.example\.com$", lines(1))
    End Sub

    <Fact>
    Public Sub Install_WebShop_RefusesAnEmptyDomainOrCmdCharacters_AndKeepsWebloc()
        If InChild() IsNot Nothing Then Return
        ClearRegistry()
        Registry.CurrentUser.CreateSubKey(Key).SetValue("webloc", "d:\shop")
        File.Delete(Log)
        Dim ticked As New List(Of Boolean)
        Dim script As New Script()
        ' One script queues both rounds. Each round ticks web (already found through "webloc", so
        ' "Yes" keeps it), clicks Install, types a refused domain, answers "No", and records the
        ' box.
        For Each domain In {"", "shop.example.com&del"}
            script.On(Of StatupOptions)(Sub(p) p.install_web.Checked = True).
                Answer("Yes").
                On(Of StatupOptions)(Sub(p)
                                         Tick(p, False, False, True)
                                         p.installbutton.PerformClick()
                                     End Sub).
                Type(domain).
                Answer("No").
                On(Of StatupOptions)(Sub(p) ticked.Add(p.install_web.Checked))
        Next
        ' The picker closes only after both rounds, so a single picker instance sees every queued
        ' step.
        Picker(script.On(Of StatupOptions)(Sub(p) p.Close()))
        Assert.Equal({False, False}, ticked)
        Assert.Equal("", Logged())
        Assert.Equal("d:\shop", Registry.CurrentUser.OpenSubKey(Key).GetValue("webloc"))
    End Sub

    <Fact>
    Public Sub Install_WindowsPos_RunsItsSetup_ThenNoKeepsThePicker()
        If InChild() IsNot Nothing Then Return
        ClearRegistry()
        File.Delete(Log)
        Dim labelShown = False
        ' Installing Windows POS alone runs setup.exe, and the "Exit Installer?" question answered
        ' "No" keeps the picker open with its label now shown.
        Dim script = Picker(New Script().On(Of StatupOptions)(Sub(p)
                                                                  Tick(p, False, True, False)
                                                                  p.installbutton.PerformClick()
                                                              End Sub).
                            Answer("No").
                            On(Of StatupOptions)(Sub(p)
                                                     labelShown = p.installed_windows.Visible
                                                     p.Close()
                                                 End Sub))
        Assert.True(labelShown)
        Assert.StartsWith("setup.exe", Logged())
        Assert.Contains("Exit Installer?", script.Messages(0))
    End Sub

    <Fact>
    Public Sub Install_YesToExit_EndsTheProgram()
        ' Here InChild returns output text that the test asserts on, instead of only returning
        ' early.
        Dim output = InChild(endsTheProgram:=True)
        If output IsNot Nothing Then
            Assert.Contains("message: All POSitron installation(s) completed.", output)
            ' The absence of the "picker closed" marker proves that answering "Yes" ended the
            ' program before Picker returned.
            Assert.DoesNotContain("picker closed", output)
            Return
        End If
        ClearRegistry()
        Picker(New Script().On(Of StatupOptions)(Sub(p)
                                                     Tick(p, False, True, False)
                                                     p.installbutton.PerformClick()
                                                 End Sub).
               Answer("Yes"))
        ' Reached only if Picker returns normally, so it serves as the marker line checked above.
        Console.WriteLine("picker closed")
    End Sub
End Class
