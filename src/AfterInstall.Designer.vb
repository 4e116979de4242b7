<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AfterInstall
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AfterInstall))
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.settings_CompanyName = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.settings_address = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.settings_country = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.settings_phone = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.settings_email = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.settings_website = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.settings_etnwallet = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.settings_paypal = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.settings_applytax = New System.Windows.Forms.CheckBox()
        Me.afterinstall_accept = New System.Windows.Forms.Button()
        Me.settings_taxpercent = New System.Windows.Forms.NumericUpDown()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.settings_currency = New System.Windows.Forms.ComboBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.settings_postcode = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.settings_enableeftpos = New System.Windows.Forms.CheckBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.settings_creditcardmethod = New System.Windows.Forms.ComboBox()
        Me.settings_enablecrypto = New System.Windows.Forms.CheckBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.settings_taxnumber = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        CType(Me.settings_taxpercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(112, 71)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(630, 16)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "POSitron master database has been installed.  Please take the time to set up your" &
    " company.  "
        '
        'settings_CompanyName
        '
        Me.settings_CompanyName.AccessibleName = "CompanyName"
        Me.settings_CompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.settings_CompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_CompanyName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_CompanyName.Location = New System.Drawing.Point(111, 167)
        Me.settings_CompanyName.Name = "settings_CompanyName"
        Me.settings_CompanyName.Size = New System.Drawing.Size(443, 23)
        Me.settings_CompanyName.TabIndex = 2
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(111, 148)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(630, 15)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = "Company Name *"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(111, 203)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(630, 15)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = "Address (inc. state)"
        '
        'settings_address
        '
        Me.settings_address.AccessibleName = "CompanyName"
        Me.settings_address.BackColor = System.Drawing.SystemColors.Window
        Me.settings_address.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_address.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_address.Location = New System.Drawing.Point(111, 222)
        Me.settings_address.Multiline = True
        Me.settings_address.Name = "settings_address"
        Me.settings_address.Size = New System.Drawing.Size(443, 48)
        Me.settings_address.TabIndex = 4
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(111, 280)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(630, 15)
        Me.TextBox6.TabIndex = 7
        Me.TextBox6.TabStop = False
        Me.TextBox6.Text = "Country"
        '
        'settings_country
        '
        Me.settings_country.AccessibleName = "CompanyName"
        Me.settings_country.BackColor = System.Drawing.SystemColors.Window
        Me.settings_country.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_country.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_country.Location = New System.Drawing.Point(111, 299)
        Me.settings_country.Name = "settings_country"
        Me.settings_country.Size = New System.Drawing.Size(443, 23)
        Me.settings_country.TabIndex = 6
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(111, 398)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(181, 15)
        Me.TextBox8.TabIndex = 9
        Me.TextBox8.TabStop = False
        Me.TextBox8.Text = "Currency (eg NZD) *"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(111, 464)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(319, 15)
        Me.TextBox10.TabIndex = 11
        Me.TextBox10.TabStop = False
        Me.TextBox10.Text = "Goods and Services Tax % (GST / VAT) *"
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(111, 650)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(279, 16)
        Me.TextBox12.TabIndex = 13
        Me.TextBox12.TabStop = False
        Me.TextBox12.Text = "Phone Number"
        '
        'settings_phone
        '
        Me.settings_phone.AccessibleName = "CompanyName"
        Me.settings_phone.BackColor = System.Drawing.SystemColors.Window
        Me.settings_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_phone.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_phone.Location = New System.Drawing.Point(111, 669)
        Me.settings_phone.Name = "settings_phone"
        Me.settings_phone.Size = New System.Drawing.Size(443, 23)
        Me.settings_phone.TabIndex = 12
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(111, 717)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(630, 16)
        Me.TextBox14.TabIndex = 15
        Me.TextBox14.TabStop = False
        Me.TextBox14.Text = "E-Mail Address"
        '
        'settings_email
        '
        Me.settings_email.AccessibleName = "CompanyName"
        Me.settings_email.BackColor = System.Drawing.SystemColors.Window
        Me.settings_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_email.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_email.Location = New System.Drawing.Point(111, 736)
        Me.settings_email.Name = "settings_email"
        Me.settings_email.Size = New System.Drawing.Size(443, 23)
        Me.settings_email.TabIndex = 14
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(112, 786)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(630, 16)
        Me.TextBox16.TabIndex = 17
        Me.TextBox16.TabStop = False
        Me.TextBox16.Text = "Web Site"
        '
        'settings_website
        '
        Me.settings_website.AccessibleName = "CompanyName"
        Me.settings_website.BackColor = System.Drawing.SystemColors.Window
        Me.settings_website.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_website.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_website.Location = New System.Drawing.Point(112, 805)
        Me.settings_website.Name = "settings_website"
        Me.settings_website.Size = New System.Drawing.Size(443, 23)
        Me.settings_website.TabIndex = 16
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(33, 336)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.Size = New System.Drawing.Size(630, 16)
        Me.TextBox18.TabIndex = 19
        Me.TextBox18.TabStop = False
        Me.TextBox18.Text = "Electroneum (ETN) vendor wallet address"
        '
        'settings_etnwallet
        '
        Me.settings_etnwallet.AccessibleName = "CompanyName"
        Me.settings_etnwallet.BackColor = System.Drawing.SystemColors.Window
        Me.settings_etnwallet.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_etnwallet.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_etnwallet.Location = New System.Drawing.Point(33, 355)
        Me.settings_etnwallet.Multiline = True
        Me.settings_etnwallet.Name = "settings_etnwallet"
        Me.settings_etnwallet.Size = New System.Drawing.Size(443, 52)
        Me.settings_etnwallet.TabIndex = 18
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(34, 242)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(630, 16)
        Me.TextBox20.TabIndex = 21
        Me.TextBox20.TabStop = False
        Me.TextBox20.Text = "PayPal Merchant ID"
        '
        'settings_paypal
        '
        Me.settings_paypal.AccessibleName = "CompanyName"
        Me.settings_paypal.BackColor = System.Drawing.SystemColors.Window
        Me.settings_paypal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_paypal.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_paypal.Location = New System.Drawing.Point(34, 261)
        Me.settings_paypal.Multiline = True
        Me.settings_paypal.Name = "settings_paypal"
        Me.settings_paypal.Size = New System.Drawing.Size(443, 52)
        Me.settings_paypal.TabIndex = 20
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(112, 527)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(241, 15)
        Me.TextBox22.TabIndex = 22
        Me.TextBox22.TabStop = False
        Me.TextBox22.Text = "Apply TAX to all items by default?"
        '
        'settings_applytax
        '
        Me.settings_applytax.AutoSize = True
        Me.settings_applytax.BackColor = System.Drawing.SystemColors.Window
        Me.settings_applytax.Checked = True
        Me.settings_applytax.CheckState = System.Windows.Forms.CheckState.Checked
        Me.settings_applytax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_applytax.Location = New System.Drawing.Point(112, 549)
        Me.settings_applytax.Name = "settings_applytax"
        Me.settings_applytax.Size = New System.Drawing.Size(97, 20)
        Me.settings_applytax.TabIndex = 23
        Me.settings_applytax.Text = "Apply Tax"
        Me.settings_applytax.UseVisualStyleBackColor = False
        '
        'afterinstall_accept
        '
        Me.afterinstall_accept.BackColor = System.Drawing.SystemColors.Control
        Me.afterinstall_accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afterinstall_accept.Location = New System.Drawing.Point(112, 878)
        Me.afterinstall_accept.Name = "afterinstall_accept"
        Me.afterinstall_accept.Size = New System.Drawing.Size(107, 36)
        Me.afterinstall_accept.TabIndex = 24
        Me.afterinstall_accept.Text = "ACCEPT"
        Me.afterinstall_accept.UseVisualStyleBackColor = False
        '
        'settings_taxpercent
        '
        Me.settings_taxpercent.BackColor = System.Drawing.SystemColors.Window
        Me.settings_taxpercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_taxpercent.Location = New System.Drawing.Point(111, 483)
        Me.settings_taxpercent.Maximum = New Decimal(New Integer() {27, 0, 0, 0})
        Me.settings_taxpercent.Name = "settings_taxpercent"
        Me.settings_taxpercent.Size = New System.Drawing.Size(64, 23)
        Me.settings_taxpercent.TabIndex = 25
        Me.settings_taxpercent.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(111, 109)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(630, 16)
        Me.TextBox5.TabIndex = 27
        Me.TextBox5.TabStop = False
        Me.TextBox5.Text = "* mandatory field"
        '
        'settings_currency
        '
        Me.settings_currency.BackColor = System.Drawing.SystemColors.Window
        Me.settings_currency.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_currency.FormattingEnabled = True
        Me.settings_currency.Items.AddRange(New Object() {"AUD", "BRL", "CAD", "EUR", "GBP", "HKD", "IDR", "JPY", "KRW", "NZD", "PHP", "TWD", "USD"})
        Me.settings_currency.Location = New System.Drawing.Point(111, 417)
        Me.settings_currency.Name = "settings_currency"
        Me.settings_currency.Size = New System.Drawing.Size(121, 24)
        Me.settings_currency.TabIndex = 28
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(112, 337)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(333, 15)
        Me.TextBox7.TabIndex = 30
        Me.TextBox7.TabStop = False
        Me.TextBox7.Text = "Post Code"
        '
        'settings_postcode
        '
        Me.settings_postcode.AccessibleName = "CompanyName"
        Me.settings_postcode.BackColor = System.Drawing.SystemColors.Window
        Me.settings_postcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_postcode.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_postcode.Location = New System.Drawing.Point(112, 356)
        Me.settings_postcode.Name = "settings_postcode"
        Me.settings_postcode.Size = New System.Drawing.Size(120, 23)
        Me.settings_postcode.TabIndex = 29
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox1.Controls.Add(Me.settings_enableeftpos)
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Controls.Add(Me.settings_creditcardmethod)
        Me.GroupBox1.Controls.Add(Me.settings_enablecrypto)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.settings_paypal)
        Me.GroupBox1.Controls.Add(Me.settings_etnwallet)
        Me.GroupBox1.Controls.Add(Me.TextBox18)
        Me.GroupBox1.Controls.Add(Me.TextBox20)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(661, 156)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(681, 460)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'settings_enableeftpos
        '
        Me.settings_enableeftpos.AutoSize = True
        Me.settings_enableeftpos.BackColor = System.Drawing.SystemColors.Window
        Me.settings_enableeftpos.Checked = True
        Me.settings_enableeftpos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.settings_enableeftpos.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_enableeftpos.Location = New System.Drawing.Point(34, 151)
        Me.settings_enableeftpos.Name = "settings_enableeftpos"
        Me.settings_enableeftpos.Size = New System.Drawing.Size(143, 21)
        Me.settings_enableeftpos.TabIndex = 35
        Me.settings_enableeftpos.Text = "Enable EFTPOS"
        Me.settings_enableeftpos.UseVisualStyleBackColor = False
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(34, 82)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(231, 16)
        Me.TextBox11.TabIndex = 32
        Me.TextBox11.TabStop = False
        Me.TextBox11.Text = "Credit Card Acceptance Method"
        '
        'settings_creditcardmethod
        '
        Me.settings_creditcardmethod.BackColor = System.Drawing.SystemColors.Window
        Me.settings_creditcardmethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_creditcardmethod.FormattingEnabled = True
        Me.settings_creditcardmethod.Items.AddRange(New Object() {"Manual", "Pay Pal"})
        Me.settings_creditcardmethod.Location = New System.Drawing.Point(34, 101)
        Me.settings_creditcardmethod.Name = "settings_creditcardmethod"
        Me.settings_creditcardmethod.Size = New System.Drawing.Size(189, 24)
        Me.settings_creditcardmethod.TabIndex = 32
        '
        'settings_enablecrypto
        '
        Me.settings_enablecrypto.AutoSize = True
        Me.settings_enablecrypto.BackColor = System.Drawing.SystemColors.Window
        Me.settings_enablecrypto.Checked = True
        Me.settings_enablecrypto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.settings_enablecrypto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_enablecrypto.Location = New System.Drawing.Point(34, 197)
        Me.settings_enablecrypto.Name = "settings_enablecrypto"
        Me.settings_enablecrypto.Size = New System.Drawing.Size(172, 21)
        Me.settings_enablecrypto.TabIndex = 34
        Me.settings_enablecrypto.Text = "Enable Electroneum"
        Me.settings_enablecrypto.UseVisualStyleBackColor = False
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(34, 26)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(247, 16)
        Me.TextBox9.TabIndex = 33
        Me.TextBox9.TabStop = False
        Me.TextBox9.Text = "Point of Sale: Payment Methods:"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(112, 589)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(279, 16)
        Me.TextBox13.TabIndex = 33
        Me.TextBox13.TabStop = False
        Me.TextBox13.Text = "Tax Registraton Number (IRD\VAT)"
        '
        'settings_taxnumber
        '
        Me.settings_taxnumber.AccessibleName = "taxnumber"
        Me.settings_taxnumber.BackColor = System.Drawing.SystemColors.Window
        Me.settings_taxnumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settings_taxnumber.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.settings_taxnumber.Location = New System.Drawing.Point(112, 607)
        Me.settings_taxnumber.Name = "settings_taxnumber"
        Me.settings_taxnumber.Size = New System.Drawing.Size(443, 23)
        Me.settings_taxnumber.TabIndex = 32
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(112, 89)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(742, 16)
        Me.TextBox15.TabIndex = 34
        Me.TextBox15.TabStop = False
        Me.TextBox15.Text = "These values can be changed at any time via the POSitron Windows / Android settin" &
    "gs menu (Administors only)"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel4.Controls.Add(Me.TextBox17)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1584, 49)
        Me.Panel4.TabIndex = 295
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(111, 12)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(517, 25)
        Me.TextBox17.TabIndex = 5
        Me.TextBox17.TabStop = False
        Me.TextBox17.Text = "POSitron Installer: Congratulations!"
        '
        'AfterInstall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1584, 973)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.settings_taxnumber)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.settings_postcode)
        Me.Controls.Add(Me.settings_currency)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.settings_taxpercent)
        Me.Controls.Add(Me.afterinstall_accept)
        Me.Controls.Add(Me.settings_applytax)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.settings_website)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.settings_email)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.settings_phone)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.settings_country)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.settings_address)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.settings_CompanyName)
        Me.Controls.Add(Me.TextBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AfterInstall"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Setup"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.settings_taxpercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents settings_CompanyName As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents settings_address As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents settings_country As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents settings_phone As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents settings_email As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents settings_website As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents settings_etnwallet As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents settings_paypal As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents settings_applytax As CheckBox
    Friend WithEvents afterinstall_accept As Button
    Friend WithEvents settings_taxpercent As NumericUpDown
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents settings_currency As ComboBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents settings_postcode As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents settings_enablecrypto As CheckBox
    Friend WithEvents settings_enableeftpos As CheckBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents settings_creditcardmethod As ComboBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents settings_taxnumber As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TextBox17 As TextBox
End Class
