<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Newregistration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Newregistration))
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.newreg_emai = New System.Windows.Forms.LinkLabel()
        Me.reg_websitelink = New System.Windows.Forms.LinkLabel()
        Me.reg_website = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.reg_twitter = New System.Windows.Forms.LinkLabel()
        Me.reg_back = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(12, 47)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(630, 13)
        Me.TextBox3.TabIndex = 33
        Me.TextBox3.Text = "How to contact Zennetor for a new POSitron registration:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(630, 19)
        Me.TextBox1.TabIndex = 32
        Me.TextBox1.Text = "New Reigstration"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(12, 93)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(630, 13)
        Me.TextBox2.TabIndex = 34
        Me.TextBox2.Text = "E-Mail:"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(12, 112)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(630, 13)
        Me.TextBox4.TabIndex = 35
        '
        'newreg_emai
        '
        Me.newreg_emai.AutoSize = True
        Me.newreg_emai.Location = New System.Drawing.Point(9, 112)
        Me.newreg_emai.Name = "newreg_emai"
        Me.newreg_emai.Size = New System.Drawing.Size(128, 13)
        Me.newreg_emai.TabIndex = 36
        Me.newreg_emai.TabStop = True
        Me.newreg_emai.Text = "registration@posvendor.example"
        '
        'reg_websitelink
        '
        Me.reg_websitelink.AutoSize = True
        Me.reg_websitelink.Location = New System.Drawing.Point(9, 161)
        Me.reg_websitelink.Name = "reg_websitelink"
        Me.reg_websitelink.Size = New System.Drawing.Size(191, 13)
        Me.reg_websitelink.TabIndex = 38
        Me.reg_websitelink.TabStop = True
        Me.reg_websitelink.Text = "www.posvendor.example/default.aspx"
        '
        'reg_website
        '
        Me.reg_website.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.reg_website.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reg_website.Location = New System.Drawing.Point(12, 145)
        Me.reg_website.Name = "reg_website"
        Me.reg_website.ReadOnly = True
        Me.reg_website.Size = New System.Drawing.Size(630, 13)
        Me.reg_website.TabIndex = 37
        Me.reg_website.Text = "Web-Site:"
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(12, 200)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(630, 13)
        Me.TextBox6.TabIndex = 39
        Me.TextBox6.Text = "Phone:"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Location = New System.Drawing.Point(12, 219)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(630, 13)
        Me.TextBox7.TabIndex = 40
        Me.TextBox7.Text = "* not yet"
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(12, 249)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(630, 13)
        Me.TextBox9.TabIndex = 41
        Me.TextBox9.Text = "Twitter:"
        '
        'reg_twitter
        '
        Me.reg_twitter.AutoSize = True
        Me.reg_twitter.Location = New System.Drawing.Point(12, 265)
        Me.reg_twitter.Name = "reg_twitter"
        Me.reg_twitter.Size = New System.Drawing.Size(177, 13)
        Me.reg_twitter.TabIndex = 42
        Me.reg_twitter.TabStop = True
        Me.reg_twitter.Text = "https://twitter.com/@posvendor"
        '
        'reg_back
        '
        Me.reg_back.Location = New System.Drawing.Point(12, 303)
        Me.reg_back.Name = "reg_back"
        Me.reg_back.Size = New System.Drawing.Size(75, 23)
        Me.reg_back.TabIndex = 43
        Me.reg_back.Text = "Back"
        Me.reg_back.UseVisualStyleBackColor = True
        '
        'Newregistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.reg_back)
        Me.Controls.Add(Me.reg_twitter)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.reg_websitelink)
        Me.Controls.Add(Me.reg_website)
        Me.Controls.Add(Me.newreg_emai)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Newregistration"
        Me.Text = "Contact Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents newreg_emai As LinkLabel
    Friend WithEvents reg_websitelink As LinkLabel
    Friend WithEvents reg_website As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents reg_twitter As LinkLabel
    Friend WithEvents reg_back As Button
End Class
