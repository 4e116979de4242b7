' On load, checks that the SQL Server Express service is running and probes the configured
' database for Inventory rows. If rows exist, it asks whether to overwrite them. When no database
' is kept, it runs install2.bat from the media folder with hidden, redirected output while a wait
' dialog shows. It then closes itself and shows AfterInstall modally with this form's bounds.
Imports System.IO

Public Class Installation2

    Private Delegate Sub AppendOutputTextDelegate(ByVal [text] As String)
    Private WithEvents MyProcess As Process
    Private Sub Installation2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Scripts are found in a media subfolder beside the executable, but a fixed publish folder
        ' is used when a debugger is attached.
        Dim currentDirectory = Path.GetDirectoryName(Application.ExecutablePath)
        If Debugger.IsAttached Then
            currentDirectory = "D:\Published\installpackage"
        Else

            currentDirectory = currentDirectory & "\media"
            MsgBox(currentDirectory)

        End If

        Dim serviceName = "MSSQL$SQLEXPRESS"
        Console.WriteLine("Service: " + serviceName)
        Dim status As String
        Dim controller As ServiceProcess.ServiceController = New ServiceProcess.ServiceController(serviceName)
        Try

            ' Reading Status throws when no such service exists, and End then stops the whole
            ' application at once.
            status = controller.Status.ToString()
        Catch ex As Exception
            End
        End Try
        ' Any state other than Running, such as StartPending or Stopped, counts as a failed
        ' install.
        If Not status.Equals("Running") Then


            MsgBox("ERROR: Microsoft SQL Server was not installed correctly.  Please restart the installer.")
            Me.Close()
            Application.Exit()
            ' Return keeps the rest of the handler from running after the form closes.
            Return
        End If

        Dim DBExists = False
        Dim conn As New SqlClient.SqlConnection(ConfigurationManager.ConnectionStrings("EasyPOS").ConnectionString)
        Dim myCommand As New SqlClient.SqlCommand("select * from Inventory", conn)
        Dim myReader As SqlClient.SqlDataReader
        ' One Inventory row counts as an existing database; an empty table does not, nor does a
        ' database that cannot be opened yet, whose pool is cleared for the next screen.
        Try
            conn.Open()
            myReader = myCommand.ExecuteReader
            While myReader.Read()
                DBExists = True
            End While
            myReader.Close()
        Catch ex As SqlClient.SqlException
            SqlClient.SqlConnection.ClearPool(conn)
        End Try
        conn.Close()

        If DBExists Then
            Dim answer As MsgBoxResult = MsgBox("Warning: POSitron master database already exists!" & vbCrLf & "Overwriting will remove ALL data." & vbCrLf & vbCrLf & "Do you wish to overwrite this database?", MsgBoxStyle.YesNo, "Database Detected.")
            If answer = MsgBoxResult.Yes Then
                ' Answering Yes clears the flag so the install script runs below.
                DBExists = False
                ' This second open and query has no Catch, so a SqlException here leaves the load
                ' handler.
                conn = New SqlClient.SqlConnection(ConfigurationManager.ConnectionStrings("EasyPOS").ConnectionString)
                conn.Open()
                myCommand = New SqlClient.SqlCommand("select * from Inventory", conn)
                myReader = myCommand.ExecuteReader
                myReader.Close()
                conn.Close()
            Else
                DBExists = True
            End If
        End If

        If Not DBExists Then
            Dim waitDialog As New wait
            Dim installProcess As Process = Nothing
            Dim myProcessInfo = New ProcessStartInfo(currentDirectory & "\install2.bat")
            myProcessInfo.Verb = "runas"
            myProcessInfo.WindowStyle = ProcessWindowStyle.Hidden
            myProcessInfo.UseShellExecute = False
            myProcessInfo.CreateNoWindow = True
            myProcessInfo.RedirectStandardInput = True
            myProcessInfo.RedirectStandardOutput = True
            myProcessInfo.RedirectStandardError = True
            installProcess = Process.Start(myProcessInfo)
            ' Both redirected streams are read asynchronously, so the script cannot stall on a
            ' full pipe while WaitForExit blocks.
            installProcess.BeginOutputReadLine()
            installProcess.BeginErrorReadLine()
            waitDialog.Show()
            ' WaitForExit blocks the UI thread until the script ends, and the wait dialog is
            ' disposed only after that.
            installProcess.WaitForExit()
            waitDialog.Dispose()
        End If

        'makes sure AfterInstall's bounds are set to this form's bounds
        oAfterInstall = New AfterInstall()
        ' Bounds is read when AfterInstall loads during ShowDialog, after this form has already
        ' closed.
        AddHandler oAfterInstall.Load, Sub(a, b)
                                           oAfterInstall.Bounds = Bounds
                                       End Sub
        Me.Close()

        oAfterInstall.ShowDialog()

    End Sub

End Class
