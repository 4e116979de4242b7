' Collects the company settings typed on a first-run form and writes them into every row of the
' settings table. It then reads and rewrites the trial fields expid, instdate and expdate, and
' offers to open the registration form. All of this work happens in the accept button's click
' handler, which makes two separate database round trips: one through a data adapter on the
' configured connection string and one through a fixed connection. The form's load handler only
' preselects the credit card method.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Public Class AfterInstall

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub AfterInstall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Runs on the same Load event as the empty handler above and preselects "Manual", so the
    ''' method box starts with a value when the user accepts.
    ''' </summary>
    Private Sub AfterInstall_LoadCreditCardMethod(sender As Object, e As EventArgs) Handles MyBase.Load
        settings_creditcardmethod.Text = "Manual"
    End Sub

    Private Sub Afterinstall_Accept_MouseClick(sender As Object, e As MouseEventArgs) Handles afterinstall_accept.MouseClick
        ' Company name is the only field checked for emptiness; every other field is saved as
        ' typed.
        If settings_CompanyName.Text = String.Empty Then
            MsgBox("Please enter a Company Name")
            Exit Sub
        End If
        Dim DB As SqlConnection
        Dim DA As SqlDataAdapter
        Dim DS As DataSet
        Dim CMD As SqlCommand

        Dim companyname As String
        Dim taxpercent As Decimal
        Dim companyaddress As String
        Dim country As String
        Dim currency As String
        Dim paypalid As String
        Dim etnwallett As String
        Dim applytaxtoall As Integer
        Dim CompanyEmail As String
        Dim floatphone As String
        Dim companywebsite As String
        Dim cryptoon As Integer
        Dim eftposon As Integer
        Dim creditcardmethod As String
        Dim postcode As String
        Dim taxnumber As String
        companyname = settings_CompanyName.Text
        ' CType throws on text that is not a number, such as an empty tax box, so the handler
        ' stops here before any database work; "15" becomes 15D and is later sent back as the
        ' string "15".
        taxpercent = CType(settings_taxpercent.Text, Decimal)
        companyaddress = settings_address.Text
        country = settings_country.Text
        currency = settings_currency.Text
        etnwallett = settings_etnwallet.Text
        paypalid = settings_paypal.Text
        applytaxtoall = If(settings_applytax.Checked = True, -1, 0)
        CompanyEmail = settings_email.Text
        floatphone = settings_phone.Text
        companywebsite = settings_website.Text
        cryptoon = If(settings_enablecrypto.Checked = True, -1, 0)
        eftposon = If(settings_enableeftpos.Checked = True, -1, 0)
        creditcardmethod = settings_creditcardmethod.Text
        postcode = settings_postcode.Text
        taxnumber = settings_taxnumber.Text
        ' An empty tax number is stored as "N/A".
        If taxnumber.Equals("") Then
            taxnumber = "N/A"
        End If
        ' The choice shown as "Pay Pal" is stored as "Automatic"; any other choice is stored
        ' unchanged.
        If creditcardmethod = "Pay Pal" Then
            creditcardmethod = "Automatic"
        End If


        Dim STRcmdupd As String
        ' These 1/0 values replace the -1/0 set earlier, and they are the ones concatenated
        ' straight into the SQL text as literals.
        If settings_enablecrypto.Checked = True Then
            cryptoon = 1
        Else
            cryptoon = 0
        End If
        If settings_enableeftpos.Checked = True Then
            eftposon = 1
        Else
            eftposon = 0
        End If
        If settings_applytax.Checked = True Then
            applytaxtoall = 1
        Else
            applytaxtoall = 0
        End If
        ' The UPDATE has no WHERE clause, so it overwrites every row of settings.
        STRcmdupd = "Update settings set CompanyName = @CompanyName, TaxPercent = @TaxPercent, Country = @Country, CompanyAddress = " _
                   & "@CompanyAddress, postcode = @postcode, CompanyPhone = @CompanyPhone, CompanyEmail = @CompanyEmail, CompanyWebsite = @CompanyWebsite" _
                   & ", currency = @currency, applytaxtoall = " & applytaxtoall & ", paypalid = @paypalid, etnwallett = " _
                   & "@etnwallett, creditcardmethod = @creditcardmethod, cryptoon = " & cryptoon & ", eftposon = " & eftposon & ", taxnumber = @taxnumber"

        DB = New SqlClient.SqlConnection
        DS = New DataSet
        DB.ConnectionString = ConfigurationManager.ConnectionStrings("EasyPOS").ConnectionString

        DB.Open()
        DA = New SqlDataAdapter(STRcmdupd, DB)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyName", companyname)
        DA.SelectCommand.Parameters.AddWithValue("@TaxPercent", CStr(taxpercent))
        DA.SelectCommand.Parameters.AddWithValue("@Country", country)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyAddress", companyaddress)
        DA.SelectCommand.Parameters.AddWithValue("@postcode", postcode)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyPhone", floatphone)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyEmail", CompanyEmail)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyWebsite", companywebsite)
        DA.SelectCommand.Parameters.AddWithValue("@currency", currency)
        DA.SelectCommand.Parameters.AddWithValue("@paypalid", paypalid)
        DA.SelectCommand.Parameters.AddWithValue("@etnwallett", etnwallett)
        DA.SelectCommand.Parameters.AddWithValue("@creditcardmethod", creditcardmethod)
        DA.SelectCommand.Parameters.AddWithValue("@taxnumber", taxnumber)
        CMD = New SqlClient.SqlCommand("", DA.SelectCommand.Connection)
        CMD.Parameters.AddWithValue("@Companyname", settings_CompanyName.Text)


        DA.UpdateCommand = CMD
        ' Fill executes the adapter's select command text, which here is the UPDATE, so this call
        ' is what saves the settings; no rows come back into DS.
        DA.Fill(DS, "settings")
        DA.Dispose()
        DS.Dispose()
        DB.Close()

        Dim connect As New SqlConnection("Server=localhost\SQLEXPRESS;Database=EasyPOS;UID=sa;PWD=YOUR_PASSWORD;")
        cmd = New SqlCommand
        Dim reader As SqlDataReader
        Dim expiryids As String = ""
        Dim expirydate As String = ""
        Dim instdate As String = String.Format("{0:yyyy-MM-dd}", DateTime.Now)

        ' Every row is read in turn, and the last row's values are the ones kept.
        cmd.CommandText = "SELECT expid, expdate, instdate from settings"
        cmd.CommandType = CommandType.Text
        cmd.Connection = connect

        connect.Open()

        reader = cmd.ExecuteReader()
        If reader.HasRows Then
            Do While reader.Read()
                ' When expdate is set, the stored expid, expdate and instdate are kept. When it is
                ' null, a new trial starts: instdate is today and expdate is today plus 13 days,
                ' while expid stays empty. With no rows at all, instdate is today and expdate
                ' stays empty.
                If Not reader.IsDBNull(1) Then
                    expiryids = reader.GetString(0)
                    expirydate = String.Format("{0:yyyy-MM-dd}", reader.GetDateTime(1))
                    instdate = String.Format("{0:yyyy-MM-dd}", reader.GetDateTime(2))
                Else
                    instdate = String.Format("{0:yyyy-MM-dd}", (DateTime.Now))
                    expirydate = String.Format("{0:yyyy-MM-dd}", DateTime.Now.AddDays(13))
                End If

            Loop
        End If
        connect.Close()

        ' Reuses the same command object, so the parameters are added after the SELECT has run;
        ' this UPDATE also has no WHERE clause and rewrites every row.
        cmd.CommandText = "UPDATE settings set expid = @expid, instdate = @instdate, expdate = @expdate"
        cmd.Parameters.AddWithValue("@expid", expiryids)
        cmd.Parameters.AddWithValue("@instdate", instdate)
        cmd.Parameters.AddWithValue("@expdate", expirydate)
        connect.Open()
        ' ExecuteReader runs the UPDATE; the returned reader is never read.
        reader = cmd.ExecuteReader()
        connect.Close()
        oAfterInstall.Close()
        Dim Response As MsgBoxResult = MsgBox("Company settings have been saved." & vbCr & vbCr & "Enter registeration details now?", vbYesNo)
        If Response = MsgBoxResult.Yes Then
            oNewregistration = New registration
            ' The registration form takes this form's position and size when it loads.
            AddHandler oNewregistration.Load, Sub()
                                                  oNewregistration.Bounds = Me.Bounds
                                              End Sub
            oNewregistration.ShowDialog()
            Exit Sub
        ElseIf Response = MsgBoxResult.No Then
            MsgBox("POSitron is now ready to use.")

        End If
    End Sub
End Class
