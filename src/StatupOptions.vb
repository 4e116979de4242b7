' Lets the user pick which of three parts to install (database, Windows point of sale, web shop),
' with each box pre-ticked unless the part is detected as already present. Load probes the
' registry for the web and Windows locations and the database for a settings row, then records the
' results in the found flags and hides or shows the installed markers. The install button copies
' the box states into the public fields and runs the chosen installers one after another, each
' waiting for the last. The CheckedChanged handlers read the found flags to ask before a detected
' part is ticked again.
Imports Microsoft.Win32
Imports System.Data.SqlClient

Public Class StatupOptions
    ''' <summary>
    ''' The three install flags are recopied from the check boxes on every press of the install
    ''' button. webdomain keeps the domain typed for the web shop.
    ''' </summary>
    Public installdatabase As Boolean
    Public installpos As Boolean
    Public installweb As Boolean
    Public webdomain As String
    ''' <summary>
    ''' These flags are set only in Load and are read by the CheckedChanged handlers to decide
    ''' whether to warn.
    ''' </summary>
    Dim found As Boolean
    Dim webfound As Boolean
    Dim posfound As Boolean
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Runs the same probe twice, first for the web shop value and then for the Windows value, and
    ''' then runs the database probe. A non-Nothing rk counts as an existing install: the installed
    ''' label shows and the box is unticked. The flag is set after the untick, so no warning appears
    ''' while loading.
    ''' </summary>
    Private Sub StatupOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Zennetor\POSitron", True)
        Try
            rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Zennetor\POSitron", True).GetValue("webloc")
        Catch
        End Try
        If rk Is Nothing Then
        Else
            installed_web.Visible = True
            install_web.Checked = False
            webfound = True
        End If
        rk = Registry.CurrentUser.OpenSubKey("SOFTWARE\Zennetor\POSitron", True)
        Try
            rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Zennetor\POSitron", True).GetValue("posloc")
        Catch
        End Try
        If rk Is Nothing Then
        Else
            installed_windows.Visible = True
            install_windows.Checked = False
            posfound = True
        End If
        ' found becomes True only if the settings table has at least one row, so an empty table
        ' leaves the database ticked. A database that cannot be opened or read counts as not found,
        ' and its pool is cleared so that the install opens the database it creates afresh.
        Dim conn As New SqlConnection(ConfigurationManager.ConnectionStrings("EasyPOS").ConnectionString)
        conn.Close()
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        cmd = conn.CreateCommand
        cmd.CommandText = "SELECT * From settings"
        Try
            conn.Open()
            reader = cmd.ExecuteReader
            While reader.Read
                found = True
            End While
            reader.Close()
            conn.Close()
        Catch
            SqlConnection.ClearPool(conn)
        End Try
        If found Then
            installed_database.Visible = True
            install_database.Checked = False
        End If
    End Sub

    Private Sub installbutton_Click(sender As Object, e As EventArgs) Handles installbutton.Click
        ' check things
        If install_database.Checked = True Then
            installdatabase = True
        Else
            installdatabase = False
        End If
        If install_windows.Checked = True Then
            installpos = True
        Else
            installpos = False
        End If
        If install_web.Checked = True Then
            installweb = True
        Else
            installweb = False
        End If
        ' With all three boxes unticked, only the alert is shown and nothing runs.
        If install_web.Checked = False And install_windows.Checked = False And install_database.Checked = False Then
            MsgBox("Nothing to install!", MsgBoxStyle.OkOnly, "Alert")
        Else
            ' The installers are found in one base folder. Under a debugger this is a fixed
            ' folder. Otherwise it is the media subfolder of the startup path, so C:\Setup becomes
            ' C:\Setup\media.
            Dim copydir As String = Application.StartupPath
            If Debugger.IsAttached Then 'its in debug mode
                copydir = "D:\Published"
            Else
                copydir = copydir & "\media"
            End If
            If installdatabase Then
                ' The Installation dialog takes this form's bounds when it loads and is shown
                ' modally, so the web and Windows steps wait until it closes.
                oInstall = New Installation()
                AddHandler oInstall.Load, Sub() oInstall.Bounds = Me.Bounds
                oInstall.ShowDialog()
                oInstall = Nothing
                installed_database.Visible = True
            End If
            If installweb Then
                'Installing Web Shop

                Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Zennetor\POSitron", True)
                Try
                    rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Zennetor\POSitron", True).GetValue("webloc")

                Catch
                End Try
                ' When nothing was found, the key is created and webloc is given a default folder
                ' before setup goes on.
                If rk Is Nothing Then
                    rk = Registry.CurrentUser.CreateSubKey("SOFTWARE\Zennetor\POSitron")
                    rk.SetValue("webloc", "c:\Webshop")
                Else
                    'registry entry is there 
                End If
                webdomain = InputBox("Beggining Webshop setup," & vbCrLf & vbCrLf & "Enter the domain name / URL your website will be using:", "Webshop Setup", "www.test.com")
                ' The domain is later added to a cmd.exe command line. A blank entry, or one
                ' holding any of these shell characters (for example shop&co.com), cancels the web
                ' step and unticks its box. Since the box is now unticked, its handler shows no
                ' prompt.
                If webdomain.Equals("") OrElse webdomain.IndexOfAny("&|<>^""%();".ToCharArray()) >= 0 Then
                    install_web.Checked = False
                    installweb = False
                Else
                    Dim ps As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
                    ' The runas verb asks for elevation. The IIS Express package is installed and
                    ' awaited before the batch file runs.
                    ps.Verb = "runas"
                    ps.FileName = "cmd.exe"
                    ps.Arguments = "/c " & copydir & "\iisexpress.msi"
                    Dim p As Process = System.Diagnostics.Process.Start(ps)
                    p.WaitForExit()
                    ps = New System.Diagnostics.ProcessStartInfo()
                    ps.Verb = "runas"
                    ps.FileName = "cmd.exe"
                    ps.Arguments = "/c " & copydir & "\webinstall.bat," & webdomain
                    p = System.Diagnostics.Process.Start(ps)
                    p.WaitForExit()
                    MsgBox("'Web Shop' install complete.")
                    installed_web.Visible = True
                End If
            End If
            If installpos Then
                'installing windows pos
                Dim p As New Process
                With p.StartInfo
                    ' The runas verb together with UseShellExecute starts setup.exe elevated
                    ' through the shell. WaitForExit keeps the completion message from showing
                    ' before setup ends.
                    p.StartInfo.Verb = "runas"
                    .FileName = copydir & "\POSitron Windows\setup.exe"
                    .UseShellExecute = True
                    .CreateNoWindow = True
                    .RedirectStandardInput = False
                    .RedirectStandardOutput = False
                    .RedirectStandardError = False
                End With
                p.Start()
                p.WaitForExit()
                installed_windows.Visible = True
            End If
            ' This message also appears when the web step was cancelled by a rejected domain. Yes
            ' ends the whole process with End, and No leaves the form open for another run.
            Dim result = MsgBox("All POSitron installation(s) completed." & vbCrLf & "Exit Installer?.", MsgBoxStyle.YesNo, "Completed")
            If result = MsgBoxResult.Yes Then
                End
            Else
                'already checked everything
            End If
        End If


    End Sub

    ''' <summary>
    ''' The prompt shows only when the box becomes ticked while a database was found. Answering No
    ''' unticks it, which calls this handler again with Checked False, so no second prompt follows.
    ''' </summary>
    Private Sub install_database_CheckedChanged(sender As Object, e As EventArgs) Handles install_database.CheckedChanged
        If found = True And install_database.Checked = True Then
            Dim result = MsgBox("Warning:" & vbCrLf & "A POSitron database is already installed on this machine." & vbCrLf &
                                "Re-installing may not be necessary." & vbCrLf & vbCrLf & "Continue?", MsgBoxStyle.YesNo, "Alert")
            If result = MsgBoxResult.No Then
                install_database.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the database box, but driven by posfound from the Windows registry probe.
    ''' </summary>
    Private Sub install_windows_CheckedChanged(sender As Object, e As EventArgs) Handles install_windows.CheckedChanged
        If posfound = True And install_windows.Checked = True Then
            Dim result = MsgBox("Warning:" & vbCrLf & "A POSitron Windows is already installed on this machine." & vbCrLf &
                                "Re-installing may not be necessary." & vbCrLf & vbCrLf & "Continue?", MsgBoxStyle.YesNo, "Alert")
            If result = MsgBoxResult.No Then
                install_windows.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule again, driven by webfound from the web shop registry probe.
    ''' </summary>
    Private Sub install_web_CheckedChanged(sender As Object, e As EventArgs) Handles install_web.CheckedChanged
        If webfound = True And install_web.Checked = True Then
            Dim result = MsgBox("Warning:" & vbCrLf & "Webshop is already installed on this machine." & vbCrLf &
                                "Re-installing may not be necessary." & vbCrLf & vbCrLf & "Continue?", MsgBoxStyle.YesNo, "Alert")
            If result = MsgBoxResult.No Then
                install_web.Checked = False
            End If
        End If
    End Sub
End Class
