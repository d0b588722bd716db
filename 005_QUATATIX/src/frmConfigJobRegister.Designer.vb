<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigJobRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigJobRegister))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtReportPeriod = New quataTix.gbComboBox(Me.components)
        Me.txtJobCardStatus = New quataTix.gbComboBox(Me.components)
        Me.txtDelStatus = New quataTix.gbComboBox(Me.components)
        Me.cmdCancel = New quataTix.gbButton(Me.components)
        Me.GbButton1 = New quataTix.gbButton(Me.components)
        Me.txtProcessStatus = New quataTix.gbComboBox(Me.components)
        Me.txtWorkers = New quataTix.gbComboBox(Me.components)
        Me.txtProcess = New quataTix.gbComboBox(Me.components)
        Me.txtEndDate = New quataTix.gbDateTimePicker(Me.components)
        Me.txtStartDate = New quataTix.gbDateTimePicker(Me.components)
        Me.txtDateLookUp = New quataTix.gbComboBox(Me.components)
        Me.txtPrioirty = New quataTix.gbComboBox(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTrialStatus = New quataTix.gbComboBox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date Loockup"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "From"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(227, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "To"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Process"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Worker"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Process Status"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Delivery Status"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 124)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Job Card Status"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Report Period"
        '
        'txtReportPeriod
        '
        Me.txtReportPeriod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReportPeriod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtReportPeriod.DefaultValue = CType(0, Long)
        Me.txtReportPeriod.EndOFListRequired = False
        Me.txtReportPeriod.FormattingEnabled = True
        Me.txtReportPeriod.Location = New System.Drawing.Point(129, 39)
        Me.txtReportPeriod.MyLabel = Nothing
        Me.txtReportPeriod.Name = "txtReportPeriod"
        Me.txtReportPeriod.Size = New System.Drawing.Size(225, 21)
        Me.txtReportPeriod.TabIndex = 1
        '
        'txtJobCardStatus
        '
        Me.txtJobCardStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtJobCardStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtJobCardStatus.DefaultValue = CType(0, Long)
        Me.txtJobCardStatus.EndOFListRequired = False
        Me.txtJobCardStatus.FormattingEnabled = True
        Me.txtJobCardStatus.Location = New System.Drawing.Point(129, 121)
        Me.txtJobCardStatus.MyLabel = Nothing
        Me.txtJobCardStatus.Name = "txtJobCardStatus"
        Me.txtJobCardStatus.Size = New System.Drawing.Size(228, 21)
        Me.txtJobCardStatus.TabIndex = 5
        '
        'txtDelStatus
        '
        Me.txtDelStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtDelStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtDelStatus.DefaultValue = CType(0, Long)
        Me.txtDelStatus.EndOFListRequired = False
        Me.txtDelStatus.FormattingEnabled = True
        Me.txtDelStatus.Location = New System.Drawing.Point(129, 233)
        Me.txtDelStatus.MyLabel = Nothing
        Me.txtDelStatus.Name = "txtDelStatus"
        Me.txtDelStatus.Size = New System.Drawing.Size(228, 21)
        Me.txtDelStatus.TabIndex = 9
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
        Me.cmdCancel.Location = New System.Drawing.Point(279, 297)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(78, 32)
        Me.cmdCancel.TabIndex = 14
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
        Me.GbButton1.Location = New System.Drawing.Point(195, 297)
        Me.GbButton1.Name = "GbButton1"
        Me.GbButton1.Size = New System.Drawing.Size(78, 32)
        Me.GbButton1.TabIndex = 10
        Me.GbButton1.Text = "&Ok"
        Me.GbButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton1.UseVisualStyleBackColor = True
        '
        'txtProcessStatus
        '
        Me.txtProcessStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtProcessStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtProcessStatus.DefaultValue = CType(0, Long)
        Me.txtProcessStatus.EndOFListRequired = False
        Me.txtProcessStatus.FormattingEnabled = True
        Me.txtProcessStatus.Location = New System.Drawing.Point(129, 206)
        Me.txtProcessStatus.MyLabel = Nothing
        Me.txtProcessStatus.Name = "txtProcessStatus"
        Me.txtProcessStatus.Size = New System.Drawing.Size(228, 21)
        Me.txtProcessStatus.TabIndex = 8
        '
        'txtWorkers
        '
        Me.txtWorkers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtWorkers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtWorkers.DefaultValue = CType(0, Long)
        Me.txtWorkers.EndOFListRequired = False
        Me.txtWorkers.FormattingEnabled = True
        Me.txtWorkers.Location = New System.Drawing.Point(129, 176)
        Me.txtWorkers.MyLabel = Nothing
        Me.txtWorkers.Name = "txtWorkers"
        Me.txtWorkers.Size = New System.Drawing.Size(228, 21)
        Me.txtWorkers.TabIndex = 7
        '
        'txtProcess
        '
        Me.txtProcess.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtProcess.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtProcess.DefaultValue = CType(0, Long)
        Me.txtProcess.EndOFListRequired = False
        Me.txtProcess.FormattingEnabled = True
        Me.txtProcess.Location = New System.Drawing.Point(129, 148)
        Me.txtProcess.MyLabel = Nothing
        Me.txtProcess.Name = "txtProcess"
        Me.txtProcess.Size = New System.Drawing.Size(228, 21)
        Me.txtProcess.TabIndex = 6
        '
        'txtEndDate
        '
        Me.txtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtEndDate.Location = New System.Drawing.Point(273, 66)
        Me.txtEndDate.MyLabel = Nothing
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Size = New System.Drawing.Size(84, 20)
        Me.txtEndDate.TabIndex = 3
        '
        'txtStartDate
        '
        Me.txtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtStartDate.Location = New System.Drawing.Point(129, 66)
        Me.txtStartDate.MyLabel = Nothing
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(85, 20)
        Me.txtStartDate.TabIndex = 2
        '
        'txtDateLookUp
        '
        Me.txtDateLookUp.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtDateLookUp.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtDateLookUp.DefaultValue = CType(0, Long)
        Me.txtDateLookUp.EndOFListRequired = False
        Me.txtDateLookUp.FormattingEnabled = True
        Me.txtDateLookUp.Location = New System.Drawing.Point(129, 12)
        Me.txtDateLookUp.MyLabel = Nothing
        Me.txtDateLookUp.Name = "txtDateLookUp"
        Me.txtDateLookUp.Size = New System.Drawing.Size(228, 21)
        Me.txtDateLookUp.TabIndex = 0
        '
        'txtPrioirty
        '
        Me.txtPrioirty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPrioirty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtPrioirty.DefaultValue = CType(0, Long)
        Me.txtPrioirty.EndOFListRequired = False
        Me.txtPrioirty.FormattingEnabled = True
        Me.txtPrioirty.Location = New System.Drawing.Point(130, 92)
        Me.txtPrioirty.MyLabel = Nothing
        Me.txtPrioirty.Name = "txtPrioirty"
        Me.txtPrioirty.Size = New System.Drawing.Size(228, 21)
        Me.txtPrioirty.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Prioirty"
        '
        'txtTrialStatus
        '
        Me.txtTrialStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTrialStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtTrialStatus.DefaultValue = CType(0, Long)
        Me.txtTrialStatus.EndOFListRequired = False
        Me.txtTrialStatus.FormattingEnabled = True
        Me.txtTrialStatus.Location = New System.Drawing.Point(130, 260)
        Me.txtTrialStatus.MyLabel = Nothing
        Me.txtTrialStatus.Name = "txtTrialStatus"
        Me.txtTrialStatus.Size = New System.Drawing.Size(228, 21)
        Me.txtTrialStatus.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 263)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Trial Status"
        '
        'frmConfigJobRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(366, 336)
        Me.Controls.Add(Me.txtTrialStatus)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPrioirty)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtReportPeriod)
        Me.Controls.Add(Me.txtJobCardStatus)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDelStatus)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GbButton1)
        Me.Controls.Add(Me.txtProcessStatus)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtWorkers)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtProcess)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEndDate)
        Me.Controls.Add(Me.txtStartDate)
        Me.Controls.Add(Me.txtDateLookUp)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigJobRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure Report : Job Register"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDateLookUp As quataTix.gbComboBox
    Friend WithEvents txtStartDate As quataTix.gbDateTimePicker
    Friend WithEvents txtEndDate As quataTix.gbDateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtProcess As quataTix.gbComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWorkers As quataTix.gbComboBox
    Friend WithEvents txtProcessStatus As quataTix.gbComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GbButton1 As quataTix.gbButton
    Friend WithEvents cmdCancel As quataTix.gbButton
    Friend WithEvents txtDelStatus As quataTix.gbComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtJobCardStatus As quataTix.gbComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtReportPeriod As quataTix.gbComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPrioirty As quataTix.gbComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTrialStatus As quataTix.gbComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
