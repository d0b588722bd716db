<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigAccountBook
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigAccountBook))
        Me.lblReportPeriod = New System.Windows.Forms.Label()
        Me.txtReportPeriod = New QUATATIX.gbComboBox(Me.components)
        Me.lblAccountName = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.txtEndDate = New QUATATIX.gbDateTimePicker(Me.components)
        Me.txtStartDate = New QUATATIX.gbDateTimePicker(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdOk = New QUATATIX.gbButton(Me.components)
        Me.txtAccount = New QUATATIX.gbDgvCombo(Me.components)
        Me.SuspendLayout()
        '
        'lblReportPeriod
        '
        Me.lblReportPeriod.AutoSize = True
        Me.lblReportPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportPeriod.Location = New System.Drawing.Point(8, 48)
        Me.lblReportPeriod.Name = "lblReportPeriod"
        Me.lblReportPeriod.Size = New System.Drawing.Size(85, 13)
        Me.lblReportPeriod.TabIndex = 28
        Me.lblReportPeriod.Text = "Report Period"
        '
        'txtReportPeriod
        '
        Me.txtReportPeriod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReportPeriod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtReportPeriod.DefaultValue = CType(0, Long)
        Me.txtReportPeriod.EndOFListRequired = False
        Me.txtReportPeriod.FormattingEnabled = True
        Me.txtReportPeriod.Location = New System.Drawing.Point(130, 44)
        Me.txtReportPeriod.MyLabel = Me.lblReportPeriod
        Me.txtReportPeriod.Name = "txtReportPeriod"
        Me.txtReportPeriod.Size = New System.Drawing.Size(225, 21)
        Me.txtReportPeriod.TabIndex = 1
        '
        'lblAccountName
        '
        Me.lblAccountName.AutoSize = True
        Me.lblAccountName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccountName.Location = New System.Drawing.Point(8, 20)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(54, 13)
        Me.lblAccountName.TabIndex = 27
        Me.lblAccountName.Text = "Account"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(234, 76)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(20, 13)
        Me.lblTo.TabIndex = 25
        Me.lblTo.Text = "To"
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.Location = New System.Drawing.Point(8, 76)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(34, 13)
        Me.lblRange.TabIndex = 24
        Me.lblRange.Text = "From"
        '
        'txtEndDate
        '
        Me.txtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtEndDate.Location = New System.Drawing.Point(273, 72)
        Me.txtEndDate.MyLabel = Me.lblTo
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Size = New System.Drawing.Size(84, 20)
        Me.txtEndDate.TabIndex = 3
        '
        'txtStartDate
        '
        Me.txtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtStartDate.Location = New System.Drawing.Point(130, 72)
        Me.txtStartDate.MyLabel = Me.lblRange
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(85, 20)
        Me.txtStartDate.TabIndex = 2
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(281, 106)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(77, 31)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.Color.White
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdOk.Image = My.Resources.icons.Ok16
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(198, 106)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(77, 31)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'txtAccount
        '
        Me.txtAccount.AutoCap = False
        Me.txtAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtAccount.BackColor = System.Drawing.Color.White
        Me.txtAccount.DataSource = Nothing
        Me.txtAccount.DisplayMember = Nothing
        Me.txtAccount.DropDownColor = System.Drawing.Color.AliceBlue
        Me.txtAccount.EndOFListRequired = False
        Me.txtAccount.Location = New System.Drawing.Point(130, 17)
        Me.txtAccount.MyLabel = Nothing
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Records = Nothing
        Me.txtAccount.SelectedItem = Nothing
        Me.txtAccount.Size = New System.Drawing.Size(222, 20)
        Me.txtAccount.TabIndex = 0
        Me.txtAccount.Value = Nothing
        Me.txtAccount.ValueMember = Nothing
        '
        'frmConfigAccountBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(364, 144)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.lblReportPeriod)
        Me.Controls.Add(Me.txtReportPeriod)
        Me.Controls.Add(Me.lblAccountName)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.lblRange)
        Me.Controls.Add(Me.txtEndDate)
        Me.Controls.Add(Me.txtStartDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigAccountBook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Book"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblReportPeriod As System.Windows.Forms.Label
    Friend WithEvents txtReportPeriod As QUATATIX.gbComboBox
    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents txtEndDate As QUATATIX.gbDateTimePicker
    Friend WithEvents txtStartDate As QUATATIX.gbDateTimePicker
    Friend WithEvents cmdOk As QUATATIX.gbButton
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents txtAccount As QUATATIX.gbDgvCombo
End Class
