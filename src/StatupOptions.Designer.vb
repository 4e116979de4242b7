<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatupOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StatupOptions))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.installed_web = New System.Windows.Forms.Label()
        Me.installed_windows = New System.Windows.Forms.Label()
        Me.installed_database = New System.Windows.Forms.Label()
        Me.installbutton = New System.Windows.Forms.Button()
        Me.install_web = New System.Windows.Forms.CheckBox()
        Me.install_windows = New System.Windows.Forms.CheckBox()
        Me.install_database = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox1.Controls.Add(Me.installed_web)
        Me.GroupBox1.Controls.Add(Me.installed_windows)
        Me.GroupBox1.Controls.Add(Me.installed_database)
        Me.GroupBox1.Controls.Add(Me.installbutton)
        Me.GroupBox1.Controls.Add(Me.install_web)
        Me.GroupBox1.Controls.Add(Me.install_windows)
        Me.GroupBox1.Controls.Add(Me.install_database)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(918, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(397, 543)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Installation Components"
        '
        'installed_web
        '
        Me.installed_web.AutoSize = True
        Me.installed_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.installed_web.Location = New System.Drawing.Point(42, 300)
        Me.installed_web.Name = "installed_web"
        Me.installed_web.Size = New System.Drawing.Size(130, 17)
        Me.installed_web.TabIndex = 14
        Me.installed_web.Text = "Web Shop Installed"
        Me.installed_web.Visible = False
        '
        'installed_windows
        '
        Me.installed_windows.AutoSize = True
        Me.installed_windows.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.installed_windows.Location = New System.Drawing.Point(42, 217)
        Me.installed_windows.Name = "installed_windows"
        Me.installed_windows.Size = New System.Drawing.Size(153, 17)
        Me.installed_windows.TabIndex = 13
        Me.installed_windows.Text = "Windows POS installed"
        Me.installed_windows.Visible = False
        '
        'installed_database
        '
        Me.installed_database.AutoSize = True
        Me.installed_database.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.installed_database.Location = New System.Drawing.Point(42, 133)
        Me.installed_database.Name = "installed_database"
        Me.installed_database.Size = New System.Drawing.Size(125, 17)
        Me.installed_database.TabIndex = 12
        Me.installed_database.Text = "Database Installed"
        Me.installed_database.Visible = False
        '
        'installbutton
        '
        Me.installbutton.BackColor = System.Drawing.SystemColors.Control
        Me.installbutton.Location = New System.Drawing.Point(105, 410)
        Me.installbutton.Name = "installbutton"
        Me.installbutton.Size = New System.Drawing.Size(172, 40)
        Me.installbutton.TabIndex = 6
        Me.installbutton.Text = "Install"
        Me.installbutton.UseVisualStyleBackColor = False
        '
        'install_web
        '
        Me.install_web.AutoSize = True
        Me.install_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.install_web.Location = New System.Drawing.Point(41, 269)
        Me.install_web.Name = "install_web"
        Me.install_web.Size = New System.Drawing.Size(220, 28)
        Me.install_web.TabIndex = 5
        Me.install_web.Text = "Install: Web Shop Files"
        Me.install_web.UseVisualStyleBackColor = True
        '
        'install_windows
        '
        Me.install_windows.AutoSize = True
        Me.install_windows.Checked = True
        Me.install_windows.CheckState = System.Windows.Forms.CheckState.Checked
        Me.install_windows.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.install_windows.Location = New System.Drawing.Point(41, 186)
        Me.install_windows.Name = "install_windows"
        Me.install_windows.Size = New System.Drawing.Size(272, 28)
        Me.install_windows.TabIndex = 4
        Me.install_windows.Text = "Install: Windows Point of Sale"
        Me.install_windows.UseVisualStyleBackColor = True
        '
        'install_database
        '
        Me.install_database.AutoSize = True
        Me.install_database.Checked = True
        Me.install_database.CheckState = System.Windows.Forms.CheckState.Checked
        Me.install_database.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.install_database.Location = New System.Drawing.Point(41, 102)
        Me.install_database.Name = "install_database"
        Me.install_database.Size = New System.Drawing.Size(224, 28)
        Me.install_database.TabIndex = 3
        Me.install_database.Text = "Install: Master Database"
        Me.install_database.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(148, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(495, 25)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "POSitron Installer: Choose Components"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(145, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Please select the components you would like to install."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(145, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Master Database:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(145, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(193, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Windows Point of Sale:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(145, 454)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Web Shop Files:"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(159, 130)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(637, 100)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(159, 302)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(637, 112)
        Me.TextBox3.TabIndex = 10
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(159, 476)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(637, 264)
        Me.TextBox4.TabIndex = 11
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = resources.GetString("TextBox4.Text")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1584, 49)
        Me.Panel1.TabIndex = 12
        '
        'StatupOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1584, 1082)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "StatupOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "POSitron Installer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents install_web As CheckBox
    Friend WithEvents install_windows As CheckBox
    Friend WithEvents install_database As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents installbutton As Button
    Friend WithEvents installed_web As Label
    Friend WithEvents installed_windows As Label
    Friend WithEvents installed_database As Label
    Friend WithEvents Panel1 As Panel
End Class
