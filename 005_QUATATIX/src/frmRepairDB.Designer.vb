<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepairDB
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRepairDB))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEmail = New gbControls.gbTextBox(Me.components)
        Me.txtPassword = New gbControls.gbTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GbButton1 = New gbControls.gbButton(Me.components)
        Me.GbButton2 = New gbControls.gbButton(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLicenseNumber = New gbControls.gbTextBox(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Register Product"
        '
        'txtEmail
        '
        Me.txtEmail.AutoCap = False
        Me.txtEmail.AutoTab = True
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(98, 76)
        Me.txtEmail.MyLabel = Nothing
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(186, 20)
        Me.txtEmail.TabIndex = 0
        '
        'txtPassword
        '
        Me.txtPassword.AutoCap = False
        Me.txtPassword.AutoTab = True
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.Location = New System.Drawing.Point(98, 102)
        Me.txtPassword.MyLabel = Nothing
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(186, 20)
        Me.txtPassword.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Email ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(272, 31)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Please enter your email id and password " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of QUATATIX Customer Portal"
        '
        'GbButton1
        '
        Me.GbButton1.BackColor = System.Drawing.Color.White
        Me.GbButton1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.GbButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.GbButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.GbButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton1.Location = New System.Drawing.Point(98, 154)
        Me.GbButton1.Name = "GbButton1"
        Me.GbButton1.Size = New System.Drawing.Size(81, 29)
        Me.GbButton1.TabIndex = 3
        Me.GbButton1.Text = "&Activate"
        Me.GbButton1.UseVisualStyleBackColor = False
        '
        'GbButton2
        '
        Me.GbButton2.BackColor = System.Drawing.Color.White
        Me.GbButton2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.GbButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.GbButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.GbButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton2.Location = New System.Drawing.Point(203, 154)
        Me.GbButton2.Name = "GbButton2"
        Me.GbButton2.Size = New System.Drawing.Size(81, 29)
        Me.GbButton2.TabIndex = 7
        Me.GbButton2.Text = "&Cancel"
        Me.GbButton2.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "License Number"
        '
        'txtLicenseNumber
        '
        Me.txtLicenseNumber.AutoCap = False
        Me.txtLicenseNumber.AutoTab = True
        Me.txtLicenseNumber.BackColor = System.Drawing.Color.White
        Me.txtLicenseNumber.Location = New System.Drawing.Point(98, 128)
        Me.txtLicenseNumber.MyLabel = Nothing
        Me.txtLicenseNumber.Name = "txtLicenseNumber"
        Me.txtLicenseNumber.Size = New System.Drawing.Size(186, 20)
        Me.txtLicenseNumber.TabIndex = 2
        '
        'frmRepairDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(292, 191)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLicenseNumber)
        Me.Controls.Add(Me.GbButton2)
        Me.Controls.Add(Me.GbButton1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRepairDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Register"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As gbControls.gbTextBox
    Friend WithEvents txtPassword As gbControls.gbTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GbButton1 As gbControls.gbButton
    Friend WithEvents GbButton2 As gbControls.gbButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLicenseNumber As gbControls.gbTextBox
End Class
