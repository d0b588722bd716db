<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigReceivables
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
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtReportPeriod = New QUATATIX.gbComboBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEndDate = New QUATATIX.gbDateTimePicker(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.GbButton1 = New QUATATIX.gbButton(Me.components)
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Report Period"
        '
        'txtReportPeriod
        '
        Me.txtReportPeriod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReportPeriod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtReportPeriod.DefaultValue = CType(0, Long)
        Me.txtReportPeriod.EndOFListRequired = False
        Me.txtReportPeriod.FormattingEnabled = True
        Me.txtReportPeriod.Location = New System.Drawing.Point(128, 12)
        Me.txtReportPeriod.MyLabel = Nothing
        Me.txtReportPeriod.Name = "txtReportPeriod"
        Me.txtReportPeriod.Size = New System.Drawing.Size(222, 21)
        Me.txtReportPeriod.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Balance as on"
        '
        'txtEndDate
        '
        Me.txtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtEndDate.Location = New System.Drawing.Point(128, 39)
        Me.txtEndDate.MyLabel = Nothing
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Size = New System.Drawing.Size(222, 20)
        Me.txtEndDate.TabIndex = 2
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(272, 65)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(78, 32)
        Me.cmdCancel.TabIndex = 28
        Me.cmdCancel.TabStop = False
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GbButton1
        '
        Me.GbButton1.BackColor = System.Drawing.Color.White
        Me.GbButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton1.Image = My.Resources.icons.Ok16
        Me.GbButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton1.Location = New System.Drawing.Point(188, 65)
        Me.GbButton1.Name = "GbButton1"
        Me.GbButton1.Size = New System.Drawing.Size(78, 32)
        Me.GbButton1.TabIndex = 3
        Me.GbButton1.Text = "&Ok"
        Me.GbButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton1.UseVisualStyleBackColor = True
        '
        'frmConfigReceivables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(356, 103)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GbButton1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtReportPeriod)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEndDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigReceivables"
        Me.Text = "Config Receivables"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtReportPeriod As QUATATIX.gbComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEndDate As QUATATIX.gbDateTimePicker
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents GbButton1 As QUATATIX.gbButton
End Class
