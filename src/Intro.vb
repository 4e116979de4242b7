''' <summary>
''' Splash screen that Main shows modally before the component picker; it closes itself when its
''' timer fires.
''' </summary>
Public Class Intro

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub
End Class
