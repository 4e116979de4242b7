''' <summary>
''' Shows and renews the license state kept in the settings table. Loading reads that table, fills
''' the text boxes with dates, days left, id and password, and labels the account Expired, Trial or
''' Registered. Submitting rebuilds an expected password from the id's character codes in hex, fixed
''' hex values and the stored registration counter. On a match it sets expiry a year from now and
''' increments the counter, so the same password stops matching. The public regnumber field is
''' filled on load, while submit reads the counter again itself.
''' </summary>
Public Class registration
    Public regnumber As Integer = 0
    Private Sub registration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim expid As String = ""
        Dim expdate, cexpdate As Date
        Dim remainingdays As Integer
        Dim pwd As String = ""

        Dim myconnection As SqlClient.SqlConnection
        Dim mycommand As SqlClient.SqlCommand
        Dim myreader As SqlClient.SqlDataReader

        myconnection = New SqlClient.SqlConnection("Server=localhost\SQLEXPRESS;Database=EasyPOS;UID=sa;PWD=YOUR_PASSWORD;")
        mycommand = New SqlClient.SqlCommand
        mycommand.CommandText = "SELECT expid, expdate, instdate, exppwd, regnumber from settings"
        mycommand.CommandType = CommandType.Text
        mycommand.Connection = myconnection
        myconnection.Open()
        myreader = mycommand.ExecuteReader()

        ' With no rows, the boxes keep their designer values and no account type is set.
        If myreader.HasRows Then
            ' If several rows exist, the last row's values win.
            While myreader.Read
                expid = myreader.GetString(0)
                ' Column 1 (expdate) goes into cexpdate and column 2 (instdate) into expdate.
                ' Formatting to a date-only string and assigning back to Date drops the time of
                ' day.
                cexpdate = String.Format("{0:yyyy-MM-dd}", myreader.GetDateTime(1))
                expdate = String.Format("{0:yyyy-MM-dd}", myreader.GetDateTime(2))
                If Not myreader.IsDBNull(3) Then pwd = myreader.GetString(3)
                ' A null counter leaves regnumber at its previous value, 0 on first load.
                If Not myreader.IsDBNull(4) Then regnumber = Integer.Parse(myreader.GetDecimal(4))
            End While

            Dim span As TimeSpan
            Dim iDays As Double

            ' An expiry ten days ahead gives 10; yesterday gives -1.
            span = (cexpdate - Date.Today)
            iDays = span.TotalDays
            reg_daysremaining.Text = iDays
            reg_expdate.Text = cexpdate
            reg_instdate.Text = expdate

            reg_id.Text = expid
            reg_pwd.Text = pwd

            ' Zero days left still counts as active, so expiry day itself is not Expired.
            If iDays < 0 Then
                reg_accounttype.Text = "Expired"
            Else
                ' Any non-empty stored password marks the account Registered.
                If pwd = "" Then
                    reg_accounttype.Text = "Trial"
                Else
                    reg_accounttype.Text = "Registered"
                End If
            End If
        End If

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub reg_accounttype_TextChanged(sender As Object, e As EventArgs) Handles reg_accounttype.TextChanged

    End Sub

    Private Sub reg_instdate_TextChanged(sender As Object, e As EventArgs) Handles reg_instdate.TextChanged

    End Sub

    Private Sub reg_submit_Click(sender As Object, e As EventArgs) Handles reg_submit.Click
        Dim expid As String = reg_id.Text
        Dim pwd As String = reg_pwd.Text
        Dim expdate As String = reg_expdate.Text
        ' The new expiry counts from today, not from the old expiry date.
        Dim newexpdate As Date = DateTime.Now.AddDays(365)

        Dim myconnection As SqlClient.SqlConnection
        Dim mycommand As SqlClient.SqlCommand
        Dim myreader As SqlClient.SqlDataReader

        Dim inumber As Integer
        Dim validhex, hexid As Object
        Dim hexexpid As String = ""

        myconnection = New SqlClient.SqlConnection("Server=localhost\SQLEXPRESS;Database=EasyPOS;UID=sa;PWD=YOUR_PASSWORD;")
        mycommand = New SqlClient.SqlCommand
        mycommand.CommandText = "select regnumber from settings"
        mycommand.CommandType = CommandType.Text
        mycommand.Connection = myconnection
        myconnection.Open()
        myreader = mycommand.ExecuteReader()
        ' With no rows inumber stays 0, and the last row wins if there are several.
        Do While myreader.Read
            inumber = Integer.Parse(myreader.GetDecimal(0))
        Loop


        ' Each character becomes its code in uppercase hex, so "AB" gives "41" and "42", making
        ' "4142".
        Do While expid.Length > 0
            validhex = Hex(Asc(expid.Substring(0, 1).ToString))
            expid = expid.Substring(1, expid.Length - 1)
            hexexpid = hexexpid & validhex
        Loop

        Dim pwd2check As String = hexexpid & Hex(31337) & Hex(inumber + 1337) & Hex(1)  ' expid + done number

        ' The counter enters the expected string, so each successful registration changes the
        ' password needed next time.
        If pwd = hexexpid & Hex(31337) & Hex(inumber + 1337) & Hex(1) Then
            ' With no WHERE clause, every settings row gets the new expiry and counter.
            mycommand.CommandText = "update settings set expdate = @expdate, regnumber = @regnumber"
            mycommand.Parameters.AddWithValue("@expdate", String.Format("{0:yyyy-MM-dd}", newexpdate))
            mycommand.Parameters.AddWithValue("@regnumber", inumber + 1)
            mycommand.CommandType = CommandType.Text
            mycommand.Connection = myconnection
            ' The open reader must be closed before the same connection can run the update.
            myconnection.Close()
            myreader.Close()

            myconnection.Open()
            ' ExecuteReader is what actually runs the update statement.
            myreader = mycommand.ExecuteReader()

            MsgBox("Congratulations!" & Chr(13) & "POSitron has been registered for another year.")
            MsgBox("POSitron is now ready to use.")
            Me.Close()

        Else
            MsgBox("Incorrect!:  Please try again.")
        End If
    End Sub

    Private Sub reg_continue_Click(sender As Object, e As EventArgs) Handles reg_continue.Click
        MsgBox("POSitron is now ready to use.")
        Me.Close()
    End Sub

    Private Sub reg_register_Click(sender As Object, e As EventArgs) Handles reg_register.Click
        oNewregistration = New Setup.Newregistration
        ' Places the new form exactly over this one when it loads.
        AddHandler oNewregistration.Load, Sub() oNewregistration.Bounds = Me.Bounds
        ' Modal, so this form waits until the registration dialog closes.
        oNewregistration.ShowDialog()

    End Sub
End Class
