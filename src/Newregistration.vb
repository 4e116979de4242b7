''' <summary>
''' Opens each link label's own displayed text through the shell, so changing a label's text changes
''' where it leads; the back button closes just this form.
''' </summary>
Public Class Newregistration

    Private Sub newreg_emai_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles newreg_emai.LinkClicked
        ' Prefixing mailto: makes the shell start the default mail client.
        System.Diagnostics.Process.Start("mailto:" & newreg_emai.Text)
    End Sub
    Private Sub reg_twitter_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles reg_twitter.LinkClicked
        System.Diagnostics.Process.Start(reg_twitter.Text)
    End Sub
    Private Sub reg_websitelink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles reg_websitelink.LinkClicked
        System.Diagnostics.Process.Start(reg_websitelink.Text)
    End Sub

    Private Sub reg_back_Click(sender As Object, e As EventArgs) Handles reg_back.Click
        Me.Close()
    End Sub
End Class
