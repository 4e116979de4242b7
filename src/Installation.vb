Imports System.IO

''' <summary>
''' First step of the database install: runs the SQL Server Express setup from media behind the
''' wait notice, then hands over to Installation2.
''' </summary>
Public Class Installation

    Private Sub Installation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim currentDirectory = Path.GetDirectoryName(Application.ExecutablePath)
        If Debugger.IsAttached Then
            currentDirectory = "D:\Published\installpackage"
        Else
            currentDirectory = currentDirectory & "\media"
        End If

        Dim waitDialog As New wait
        Dim myProcessInfo = New ProcessStartInfo(currentDirectory & "\install.bat")
        myProcessInfo.Verb = "runas"
        myProcessInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProcessInfo.UseShellExecute = False
        myProcessInfo.CreateNoWindow = True
        Dim installProcess As Process = Process.Start(myProcessInfo)
        waitDialog.Show()
        installProcess.WaitForExit()
        waitDialog.Dispose()

        oInstall2 = New Installation2()
        AddHandler oInstall2.Load, Sub(a, b)
                                       oInstall2.Bounds = Bounds
                                   End Sub
        Me.Close()

        oInstall2.ShowDialog()

    End Sub

End Class
