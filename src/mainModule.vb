Imports System.IO
Imports Newtonsoft.Json


Module mainModule

    Public oStartupOptions As StatupOptions
    Public oInstall As Installation
    Public oInstall2 As Installation2
    Public oAfterInstall As AfterInstall
    Public oNewregistration As Form

    Private Delegate Sub AppendOutputTextDelegate(ByVal text As String)

    Private WithEvents MyProcess As Process

    <STAThread>
    Sub Main()
        Dim splash As New Intro
        ' Bounds is a Rectangle structure, so this copy stays usable after splash is released.
        Dim ScPosition = splash.Bounds 'Then assign the position of the splash screen

        splash.ShowDialog() 'Show the splash screen
        splash = Nothing 'Remove the reference of splash screen

        Dim sIntallPackagePath As String = Path.GetDirectoryName(Application.ExecutablePath)

        ' Under a debugger, use the fixed development package folder instead of the executable's
        ' folder.
        If System.Diagnostics.Debugger.IsAttached = True Then
            sIntallPackagePath = "D:\Published\installpackage"
        Else
        End If

        oStartupOptions = New StatupOptions
        ' Applied on Load so the options window opens at the splash screen's place and size.
        AddHandler oStartupOptions.Load, Sub()
                                             oStartupOptions.Bounds = ScPosition
                                         End Sub
        oStartupOptions.ShowDialog(splash)

    End Sub
End Module
