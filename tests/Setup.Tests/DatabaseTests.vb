Imports System.Reflection

''' <summary>The master database install, company setup, registration and contact details.</summary>
Public Class DatabaseTests
    ''' <summary>
    ''' Kept as a yyyy-MM-dd string because it goes to the server as a query parameter, and the
    ''' server reads only nvarchar and int parameters in an RPC; a Date value would make it throw.
    ''' </summary>
    Private Shared ReadOnly Today As String = Date.Today.ToString("yyyy-MM-dd")

    ''' <summary>Install: Master Database from the picker, with the steps of the screens between.</summary>
    Private Shared Function InstallDatabase(between As Func(Of Script, Script)) As Script
        ' Steps match forms in queue order, so this picker step must come first: only the database
        ' box is ticked, so the Windows install does not run.
        Dim script = New Script().On(Of StatupOptions)(Sub(p)
                                                           p.install_database.Checked = True
                                                           p.install_windows.Checked = False
                                                           p.installbutton.PerformClick()
                                                       End Sub)
        ' When a settings table with rows already exists, one more message box comes before the
        ' OK, and it is answered Yes; without this step the queue would wait on the wrong box and
        ' time out.
        If Found("settings") Then script.Answer("Yes")
        script.Answer("OK")
        between(script).On(Of StatupOptions)(Sub(p) p.Close())
        ' Run blocks until the picker's modal loop ends, then fails the test if any queued step
        ' was never reached.
        script.Run(Shown(New StatupOptions()))
        Return script
    End Function

    ''' <summary>
    ''' A table counts as found only when it has at least one row; a query that fails, for a missing
    ''' table or a missing database file at login, gives False.
    ''' </summary>
    Private Shared Function Found(table As String) As Boolean
        Try
            Return Query("SELECT * FROM " & table).Count > 0
        Catch ex As SqlException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Calls the protected OnMouseClick through reflection so that MouseClick handlers run, which
    ''' PerformClick would not raise.
    ''' </summary>
    Private Shared Sub MouseClick(button As Control)
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(button, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    <Fact>
    Public Sub InstallDatabase_CreatesEasyPOS_AndReachesCompanySetup()
        ' In the parent process InChild runs this test in a child and asserts on it, so only the
        ' child goes past this line.
        If InChild() IsNot Nothing Then Return
        StartServer()
        FreshDatabase(exists:=False)
        ' The database script prints more than a pipe holds, as a long sqlcmd run does.
        Dim chatty = Path.Combine(Media, "install2.bat"), original = File.ReadAllText(chatty)
        ' Puts "seq 100000" before each line that starts with "exec ", so the script prints 100000
        ' lines before every exec; the Finally restores the file even when the install fails.
        File.WriteAllText(chatty, original.Replace(vbLf & "exec ", vbLf & "seq 100000" & vbLf & "exec "))
        Dim created = False, label = False
        Dim script As Script
        Try
            ' The steps after the install: the company form appears once the database exists and
            ' is closed, the next box is answered No, and the picker is checked for its installed
            ' label.
            script = InstallDatabase(Function(s) s.On(Of AfterInstall)(Sub(f)
                                                                              created = Found("settings")
                                                                              f.Close()
                                                                          End Sub).
                                                      Answer("No").
                                                      On(Of StatupOptions)(Sub(p) label = p.installed_database.Visible))
        Finally
            File.WriteAllText(chatty, original)
        End Try
        Assert.True(created)
        Assert.True(label)
        ' The last message box is the exit prompt, so no step may have left a message unanswered
        ' after it.
        Assert.Contains("Exit Installer?", script.Messages.Last())
    End Sub

    <Fact>
    Public Sub InstallDatabase_OverAnInventory_AsksFirst_AndNoKeepsTheData()
        If InChild() IsNot Nothing Then Return
        StartServer()
        FreshDatabase()
        ' The inserted row makes Found("Inventory") true only while the old data survives, since
        ' an emptied or dropped table gives False.
        Query("INSERT INTO Inventory (ItemCode, Description) VALUES ('A1', 'Kept')")
        Dim script = InstallDatabase(Function(s) s.Answer("No").
                                                  On(Of AfterInstall)(Sub(f) f.Close()).
                                                  Answer("No"))
        Assert.Contains(script.Messages, Function(m) m.StartsWith("Warning: POSitron master database already exists!"))
        Assert.True(Found("Inventory"))
    End Sub

    <Fact>
    Public Sub InstallDatabase_WithTheInstanceStopped_ReportsSqlServer()
        ' endsTheProgram is True because this child exits through the program itself, so the
        ' parent does not require the pass marker and checks the printed messages instead.
        Dim output = InChild(endsTheProgram:=True)
        If output IsNot Nothing Then
            ' The output is split at each line starting "message: " and the first piece is
            ' dropped, so messages(0) is the first box's text; for "x\nmessage: A\nmessage: B" the
            ' list is {"A", "B"}.
            Dim messages = (vbLf & output).Split({vbLf & "message: "}, StringSplitOptions.None).Skip(1).Select(Function(m) m.Split(CChar(vbLf))(0)).ToList()
            Assert.Equal("ERROR: Microsoft SQL Server was not installed correctly.  Please restart the installer.", messages(1))
            Assert.StartsWith("All POSitron installation(s) completed.", messages(2))
            Return
        End If
        ' No server is started here, so nothing answers the browser query and the instance reads
        ' as stopped.
        FreshDatabase(exists:=False)
        Call New Script().On(Of StatupOptions)(Sub(p)
                                                   p.install_database.Checked = True
                                                   p.install_windows.Checked = False
                                                   p.installbutton.PerformClick()
                                               End Sub).
            Answer("OK").
            Answer("OK").
            Answer("Yes").
            Run(Shown(New StatupOptions()))
    End Sub

    <Fact>
    Public Sub CompanySetup_NeedsAName_StoresEveryField_AndStartsTheTrialOnce()
        If InChild() IsNot Nothing Then Return
        StartServer()
        FreshDatabase()
        ' Every field is set, with an empty tax number and "Pay Pal" as the method; the row check
        ' below expects them stored as "N/A" and "Automatic", and the flags as 0 and 1.
        Dim fill = Sub(f As AfterInstall)
                       f.settings_CompanyName.Text = "Acme Ltd"
                       f.settings_taxpercent.Value = 12
                       f.settings_address.Text = "1 Main St"
                       f.settings_country.Text = "New Zealand"
                       f.settings_postcode.Text = "6011"
                       f.settings_phone.Text = "04 555 0100"
                       f.settings_email.Text = "shop@acme.example"
                       f.settings_website.Text = "www.acme.example"
                       f.settings_currency.Text = "NZD"
                       f.settings_paypal.Text = "ACME-PP"
                       f.settings_etnwallet.Text = "etn-wallet"
                       f.settings_applytax.Checked = False
                       f.settings_enablecrypto.Checked = True
                       f.settings_enableeftpos.Checked = False
                       f.settings_creditcardmethod.Text = "Pay Pal"
                       f.settings_taxnumber.Text = ""
                       MouseClick(f.afterinstall_accept)
                   End Sub
        oAfterInstall = New AfterInstall()
        ' The first accept has an empty company name, so its box is answered OK before the form is
        ' filled and accepted again.
        Dim script = New Script().On(Of AfterInstall)(Sub(f) MouseClick(f.afterinstall_accept)).
            Answer("OK").
            On(Of AfterInstall)(fill).
            Answer("No").
            Answer("OK")
        script.Run(Shown(oAfterInstall))
        Assert.Equal("Please enter a Company Name", script.Messages(0))
        Assert.Contains("Enter registeration details now?", script.Messages(1))
        Dim row = Query("SELECT CompanyName, TaxPercent, Country, CompanyAddress, postcode, CompanyPhone, CompanyEmail, CompanyWebsite, currency, " &
                        "applytaxtoall, paypalid, etnwallett, creditcardmethod, cryptoon, eftposon, taxnumber, expid FROM settings").Single()
        ' TaxPercent comes back as a decimal, hence 12D, and the check boxes come back as int 0
        ' and 1.
        Assert.Equal(New Object() {"Acme Ltd", 12D, "New Zealand", "1 Main St", "6011", "04 555 0100", "shop@acme.example", "www.acme.example", "NZD",
                                   0, "ACME-PP", "etn-wallet", "Automatic", 1, 0, "N/A", ""}, row)
        Dim dates = Query("SELECT instdate, expdate FROM settings").Single()
        ' The trial runs from today to 13 days on.
        Assert.Equal({Date.Today, Date.Today.AddDays(13)}, dates)

        ' With the dates moved, a second accept must leave them as set, so the trial starts only
        ' once.
        Query("UPDATE settings SET instdate = '2026-01-01', expdate = '2026-01-14'")
        oAfterInstall = New AfterInstall()
        Call New Script().On(Of AfterInstall)(fill).Answer("No").Answer("OK").Run(Shown(oAfterInstall))
        Assert.Equal({New Date(2026, 1, 1), New Date(2026, 1, 14)}, Query("SELECT instdate, expdate FROM settings").Single())
    End Sub

    <Fact>
    Public Sub Registration_ShowsTheTrial_ExpiredAfterTheDate_AndRefusesAWrongPassword()
        If InChild() IsNot Nothing Then Return
        StartServer()
        FreshDatabase()
        Dim seen As New List(Of String)
        Dim show = Function(expiry As Date, steps As Func(Of Script, Script)) As Script
                       ' Both dates go in as yyyy-MM-dd strings, for the same reason as Today.
                       Query("UPDATE settings SET expid = 'TRIAL1', instdate = @p0, expdate = @p1", Today, expiry.ToString("yyyy-MM-dd"))
                       Dim script = steps(New Script().On(Of registration)(Sub(f) seen.AddRange({f.reg_accounttype.Text, f.reg_daysremaining.Text, f.reg_id.Text})))
                       script.Run(Shown(New registration()))
                       Return script
                   End Function
        ' Expiry 13 days on shows "Trial" and 13 days remaining, and Continue gives the ready
        ' message.
        Dim trial = show(Date.Today.AddDays(13), Function(s) s.On(Of registration)(Sub(f) f.reg_continue.PerformClick()).Answer("OK"))
        Assert.Equal({"Trial", "13", "TRIAL1"}, seen)
        Assert.Equal({"POSitron is now ready to use."}, trial.Messages)

        seen.Clear()
        ' Expiry yesterday shows "Expired" and -1; the wrong password gives one box, after which
        ' the expiry date is unchanged and regnumber stays 0.
        Dim wrong = show(Date.Today.AddDays(-1), Function(s) s.On(Of registration)(Sub(f)
                                                                                       f.reg_pwd.Text = "0000"
                                                                                       f.reg_submit.PerformClick()
                                                                                   End Sub).
                                                         Answer("OK").
                                                         On(Of registration)(Sub(f) f.Close()))
        Assert.Equal({"Expired", "-1", "TRIAL1"}, seen)
        Assert.Equal({"Incorrect!:  Please try again."}, wrong.Messages)
        Assert.Equal({Date.Today.AddDays(-1), 0D}, Query("SELECT expdate, regnumber FROM settings").Single())
    End Sub

    ' The links start mailto: and web addresses by shell execute, which Mono 6.8 does not hand
    ' to xdg-open; what runs here is Back.
    <Fact>
    Public Sub ContactDetails_BackCloses()
        ' No server or database is prepared here; only the Back click is driven, and the form must
        ' then close by itself.
        If InChild() IsNot Nothing Then Return
        Call New Script().On(Of Newregistration)(Sub(f) f.reg_back.PerformClick()).
            Run(Shown(New Newregistration()))
    End Sub
End Class
