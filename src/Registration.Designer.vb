<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class registration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(registration))
        Me.reg_accounttype = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.reg_id = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.reg_pwd = New System.Windows.Forms.TextBox()
        Me.reg_submit = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.reg_instdate = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.reg_expdate = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.reg_daysremaining = New System.Windows.Forms.TextBox()
        Me.reg_continue = New System.Windows.Forms.Button()
        Me.reg_register = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'reg_accounttype
        '
        Me.reg_accounttype.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.reg_accounttype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reg_accounttype.Location = New System.Drawing.Point(12, 265)
        Me.reg_accounttype.Name = "reg_accounttype"
        Me.reg_accounttype.ReadOnly = True
        Me.reg_accounttype.Size = New System.Drawing.Size(630, 13)
        Me.reg_accounttype.TabIndex = 29
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(630, 19)
        Me.TextBox1.TabIndex = 28
        Me.TextBox1.Text = "Enter Registration Details"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(12, 52)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(630, 152)
        Me.TextBox3.TabIndex = 31
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(12, 246)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(630, 13)
        Me.TextBox4.TabIndex = 32
        Me.TextBox4.Text = "Account Type:"
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Location = New System.Drawing.Point(12, 284)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(630, 13)
        Me.TextBox5.TabIndex = 33
        Me.TextBox5.Text = "Registration ID:"
        '
        'reg_id
        '
        Me.reg_id.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.reg_id.Location = New System.Drawing.Point(12, 303)
        Me.reg_id.Name = "reg_id"
        Me.reg_id.Size = New System.Drawing.Size(119, 13)
        Me.reg_id.TabIndex = 34
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Location = New System.Drawing.Point(12, 322)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(630, 13)
        Me.TextBox7.TabIndex = 35
        Me.TextBox7.Text = "Registration Password:  * (uppercase!)"
        '
        'reg_pwd
        '
        Me.reg_pwd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.reg_pwd.Location = New System.Drawing.Point(12, 341)
        Me.reg_pwd.Name = "reg_pwd"
        Me.reg_pwd.Size = New System.Drawing.Size(119, 13)
        Me.reg_pwd.TabIndex = 36
        '
        'reg_submit
        '
        Me.reg_submit.Location = New System.Drawing.Point(12, 372)
        Me.reg_submit.Name = "reg_submit"
        Me.reg_submit.Size = New System.Drawing.Size(75, 23)
        Me.reg_submit.TabIndex = 37
        Me.reg_submit.Text = "Submit"
        Me.reg_submit.UseVisualStyleBackColor = True
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(12, 227)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(96, 13)
        Me.TextBox9.TabIndex = 38
        Me.TextBox9.Text = "First Install Date:"
        '
        'reg_instdate
        '
        Me.reg_instdate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.reg_instdate.Location = New System.Drawing.Point(114, 227)
        Me.reg_instdate.Name = "reg_instdate"
        Me.reg_instdate.ReadOnly = True
        Me.reg_instdate.Size = New System.Drawing.Size(75, 13)
        Me.reg_instdate.TabIndex = 39
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(195, 227)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(75, 13)
        Me.TextBox11.TabIndex = 40
        Me.TextBox11.Text = "Expiry Date:"
        '
        'reg_expdate
        '
        Me.reg_expdate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.reg_expdate.Location = New System.Drawing.Point(276, 227)
        Me.reg_expdate.Name = "reg_expdate"
        Me.reg_expdate.ReadOnly = True
        Me.reg_expdate.Size = New System.Drawing.Size(75, 13)
        Me.reg_expdate.TabIndex = 41
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(357, 227)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(117, 13)
        Me.TextBox13.TabIndex = 42
        Me.TextBox13.Text = "Days Remaining:"
        '
        'reg_daysremaining
        '
        Me.reg_daysremaining.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.reg_daysremaining.Location = New System.Drawing.Point(460, 227)
        Me.reg_daysremaining.Name = "reg_daysremaining"
        Me.reg_daysremaining.ReadOnly = True
        Me.reg_daysremaining.Size = New System.Drawing.Size(83, 13)
        Me.reg_daysremaining.TabIndex = 43
        '
        'reg_continue
        '
        Me.reg_continue.Location = New System.Drawing.Point(130, 470)
        Me.reg_continue.Name = "reg_continue"
        Me.reg_continue.Size = New System.Drawing.Size(96, 23)
        Me.reg_continue.TabIndex = 44
        Me.reg_continue.Text = "Continue Trial"
        Me.reg_continue.UseVisualStyleBackColor = True
        '
        'reg_register
        '
        Me.reg_register.Location = New System.Drawing.Point(12, 470)
        Me.reg_register.Name = "reg_register"
        Me.reg_register.Size = New System.Drawing.Size(96, 23)
        Me.reg_register.TabIndex = 45
        Me.reg_register.Text = "Register"
        Me.reg_register.UseVisualStyleBackColor = True
        '
        'registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.reg_register)
        Me.Controls.Add(Me.reg_continue)
        Me.Controls.Add(Me.reg_daysremaining)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.reg_expdate)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.reg_instdate)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.reg_submit)
        Me.Controls.Add(Me.reg_pwd)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.reg_id)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.reg_accounttype)
        Me.Controls.Add(Me.TextBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "registration"
        Me.Text = "Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents reg_accounttype As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents reg_id As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents reg_pwd As System.Windows.Forms.TextBox
    Friend WithEvents reg_submit As System.Windows.Forms.Button
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents reg_instdate As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents reg_expdate As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents reg_daysremaining As System.Windows.Forms.TextBox
    Friend WithEvents reg_continue As System.Windows.Forms.Button
    Friend WithEvents reg_register As System.Windows.Forms.Button
End Class
