<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Me.lblDelMargin = New System.Windows.Forms.Label()
        Me.txtDelMargin = New QUATATIX.gbNumBox(Me.components)
        Me.lblTrialMargin = New System.Windows.Forms.Label()
        Me.txtTrialMargin = New QUATATIX.gbNumBox(Me.components)
        Me.lblReportPeriod = New System.Windows.Forms.Label()
        Me.txtReportPeriod = New QUATATIX.gbComboBox(Me.components)
        Me.chkRealTimeDate = New System.Windows.Forms.CheckBox()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.txtLogoPath = New QUATATIX.gbTextBox(Me.components)
        Me.cmdSelLogo = New QUATATIX.gbButton(Me.components)
        Me.chkPrintMsrForm = New System.Windows.Forms.CheckBox()
        Me.cmdSave = New QUATATIX.gbButton(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.ofdLogo = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'lblDelMargin
        '
        Me.lblDelMargin.AutoSize = True
        Me.lblDelMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelMargin.Location = New System.Drawing.Point(15, 17)
        Me.lblDelMargin.Name = "lblDelMargin"
        Me.lblDelMargin.Size = New System.Drawing.Size(170, 13)
        Me.lblDelMargin.TabIndex = 0
        Me.lblDelMargin.Text = "Delivery date margin (days)"
        '
        'txtDelMargin
        '
        Me.txtDelMargin.AllowNegetive = False
        Me.txtDelMargin.AutoCap = False
        Me.txtDelMargin.AutoTab = True
        Me.txtDelMargin.BackColor = System.Drawing.Color.White
        Me.txtDelMargin.CurrencySymbol = False
        Me.txtDelMargin.DecimalPlaces = 0
        Me.txtDelMargin.Location = New System.Drawing.Point(220, 14)
        Me.txtDelMargin.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDelMargin.MyLabel = Me.lblDelMargin
        Me.txtDelMargin.Name = "txtDelMargin"
        Me.txtDelMargin.Size = New System.Drawing.Size(80, 20)
        Me.txtDelMargin.TabIndex = 1
        Me.txtDelMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDelMargin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblTrialMargin
        '
        Me.lblTrialMargin.AutoSize = True
        Me.lblTrialMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialMargin.Location = New System.Drawing.Point(15, 43)
        Me.lblTrialMargin.Name = "lblTrialMargin"
        Me.lblTrialMargin.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialMargin.TabIndex = 2
        Me.lblTrialMargin.Text = "Trial date margin (days)"
        '
        'txtTrialMargin
        '
        Me.txtTrialMargin.AllowNegetive = False
        Me.txtTrialMargin.AutoCap = False
        Me.txtTrialMargin.AutoTab = True
        Me.txtTrialMargin.BackColor = System.Drawing.Color.White
        Me.txtTrialMargin.CurrencySymbol = False
        Me.txtTrialMargin.DecimalPlaces = 0
        Me.txtTrialMargin.Location = New System.Drawing.Point(220, 40)
        Me.txtTrialMargin.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTrialMargin.MyLabel = Me.lblTrialMargin
        Me.txtTrialMargin.Name = "txtTrialMargin"
        Me.txtTrialMargin.Size = New System.Drawing.Size(80, 20)
        Me.txtTrialMargin.TabIndex = 3
        Me.txtTrialMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTrialMargin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblReportPeriod
        '
        Me.lblReportPeriod.AutoSize = True
        Me.lblReportPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportPeriod.Location = New System.Drawing.Point(15, 69)
        Me.lblReportPeriod.Name = "lblReportPeriod"
        Me.lblReportPeriod.Size = New System.Drawing.Size(132, 13)
        Me.lblReportPeriod.TabIndex = 4
        Me.lblReportPeriod.Text = "Default report period"
        '
        'txtReportPeriod
        '
        Me.txtReportPeriod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReportPeriod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtReportPeriod.DefaultValue = CType(0, Long)
        Me.txtReportPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtReportPeriod.EndOFListRequired = False
        Me.txtReportPeriod.FormattingEnabled = True
        Me.txtReportPeriod.Location = New System.Drawing.Point(220, 66)
        Me.txtReportPeriod.MyLabel = Me.lblReportPeriod
        Me.txtReportPeriod.Name = "txtReportPeriod"
        Me.txtReportPeriod.Size = New System.Drawing.Size(190, 21)
        Me.txtReportPeriod.TabIndex = 5
        '
        'chkRealTimeDate
        '
        Me.chkRealTimeDate.AutoSize = True
        Me.chkRealTimeDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRealTimeDate.Location = New System.Drawing.Point(18, 96)
        Me.chkRealTimeDate.Name = "chkRealTimeDate"
        Me.chkRealTimeDate.Size = New System.Drawing.Size(240, 17)
        Me.chkRealTimeDate.TabIndex = 6
        Me.chkRealTimeDate.Text = "Use the computer's date as the current date"
        Me.chkRealTimeDate.UseVisualStyleBackColor = True
        '
        'Line1
        '
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line1.Location = New System.Drawing.Point(12, 124)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(398, 2)
        Me.Line1.TabIndex = 7
        '
        'lblLogo
        '
        Me.lblLogo.AutoSize = True
        Me.lblLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo.Location = New System.Drawing.Point(15, 139)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(131, 13)
        Me.lblLogo.TabIndex = 8
        Me.lblLogo.Text = "Logo on printed forms"
        '
        'txtLogoPath
        '
        Me.txtLogoPath.AutoCap = False
        Me.txtLogoPath.AutoTab = True
        Me.txtLogoPath.BackColor = System.Drawing.Color.White
        Me.txtLogoPath.Location = New System.Drawing.Point(152, 136)
        Me.txtLogoPath.MyLabel = Me.lblLogo
        Me.txtLogoPath.Name = "txtLogoPath"
        Me.txtLogoPath.Size = New System.Drawing.Size(221, 20)
        Me.txtLogoPath.TabIndex = 9
        '
        'cmdSelLogo
        '
        Me.cmdSelLogo.BackColor = System.Drawing.Color.White
        Me.cmdSelLogo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSelLogo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdSelLogo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSelLogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelLogo.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdSelLogo.Image = My.Resources.icons.Folder_Open_icon
        Me.cmdSelLogo.Location = New System.Drawing.Point(379, 133)
        Me.cmdSelLogo.Name = "cmdSelLogo"
        Me.cmdSelLogo.Size = New System.Drawing.Size(31, 25)
        Me.cmdSelLogo.TabIndex = 10
        Me.cmdSelLogo.UseVisualStyleBackColor = False
        '
        'chkPrintMsrForm
        '
        Me.chkPrintMsrForm.AutoSize = True
        Me.chkPrintMsrForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintMsrForm.Location = New System.Drawing.Point(18, 166)
        Me.chkPrintMsrForm.Name = "chkPrintMsrForm"
        Me.chkPrintMsrForm.Size = New System.Drawing.Size(210, 17)
        Me.chkPrintMsrForm.TabIndex = 11
        Me.chkPrintMsrForm.Text = "Print the measurement form after save"
        Me.chkPrintMsrForm.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdSave.Image = My.Resources.icons.Save16
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(248, 200)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(78, 32)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(332, 200)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(78, 32)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'ofdLogo
        '
        Me.ofdLogo.Filter = "Image files|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All files|*.*"
        Me.ofdLogo.Title = "Select logo"
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cornsilk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(422, 244)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.chkPrintMsrForm)
        Me.Controls.Add(Me.cmdSelLogo)
        Me.Controls.Add(Me.txtLogoPath)
        Me.Controls.Add(Me.lblLogo)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.chkRealTimeDate)
        Me.Controls.Add(Me.txtReportPeriod)
        Me.Controls.Add(Me.lblReportPeriod)
        Me.Controls.Add(Me.txtTrialMargin)
        Me.Controls.Add(Me.lblTrialMargin)
        Me.Controls.Add(Me.txtDelMargin)
        Me.Controls.Add(Me.lblDelMargin)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDelMargin As System.Windows.Forms.Label
    Friend WithEvents txtDelMargin As QUATATIX.gbNumBox
    Friend WithEvents lblTrialMargin As System.Windows.Forms.Label
    Friend WithEvents txtTrialMargin As QUATATIX.gbNumBox
    Friend WithEvents lblReportPeriod As System.Windows.Forms.Label
    Friend WithEvents txtReportPeriod As QUATATIX.gbComboBox
    Friend WithEvents chkRealTimeDate As System.Windows.Forms.CheckBox
    Friend WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents txtLogoPath As QUATATIX.gbTextBox
    Friend WithEvents cmdSelLogo As QUATATIX.gbButton
    Friend WithEvents chkPrintMsrForm As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSave As QUATATIX.gbButton
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents ofdLogo As System.Windows.Forms.OpenFileDialog
End Class
