<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayroll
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayroll))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblReportCaption = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtWagesAcc = New QUATATIX.gbComboBox(Me.components)
        Me.txtPR_Period = New QUATATIX.gbComboBox(Me.components)
        Me.cmdGenReport = New QUATATIX.gbButton(Me.components)
        Me.txtPR_TO_Date = New QUATATIX.gbDateTimePicker(Me.components)
        Me.txtPR_ST_Date = New QUATATIX.gbDateTimePicker(Me.components)
        Me.txtVcDate = New QUATATIX.gbDateTimePicker(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPeriodFrom = New System.Windows.Forms.Label()
        Me.lblPayPeriod = New System.Windows.Forms.Label()
        Me.txtPR_PeriodType = New QUATATIX.gbComboBox(Me.components)
        Me.lblWorker = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblPayroll = New System.Windows.Forms.Label()
        Me.txtWorker = New QUATATIX.gbComboBox(Me.components)
        Me.txtVCNumber = New QUATATIX.gbTextBox(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdConfig = New QUATATIX.gbButton(Me.components)
        Me.cmdDelete = New QUATATIX.gbButton(Me.components)
        Me.cmdPrint = New QUATATIX.gbButton(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdSave = New QUATATIX.gbButton(Me.components)
        Me.dgRecords = New QUATATIX.gbDataGrid()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgSummary = New QUATATIX.gbDataGrid()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblReportCaption)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtWagesAcc)
        Me.Panel1.Controls.Add(Me.txtPR_Period)
        Me.Panel1.Controls.Add(Me.cmdGenReport)
        Me.Panel1.Controls.Add(Me.txtPR_TO_Date)
        Me.Panel1.Controls.Add(Me.txtPR_ST_Date)
        Me.Panel1.Controls.Add(Me.txtVcDate)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblPeriodFrom)
        Me.Panel1.Controls.Add(Me.lblPayPeriod)
        Me.Panel1.Controls.Add(Me.txtPR_PeriodType)
        Me.Panel1.Controls.Add(Me.lblWorker)
        Me.Panel1.Controls.Add(Me.lblDate)
        Me.Panel1.Controls.Add(Me.lblPayroll)
        Me.Panel1.Controls.Add(Me.txtWorker)
        Me.Panel1.Controls.Add(Me.txtVCNumber)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(852, 95)
        Me.Panel1.TabIndex = 0
        '
        'lblReportCaption
        '
        Me.lblReportCaption.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblReportCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportCaption.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblReportCaption.Image = CType(resources.GetObject("lblReportCaption.Image"), System.Drawing.Image)
        Me.lblReportCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblReportCaption.Location = New System.Drawing.Point(735, 7)
        Me.lblReportCaption.Name = "lblReportCaption"
        Me.lblReportCaption.Size = New System.Drawing.Size(105, 35)
        Me.lblReportCaption.TabIndex = 15
        Me.lblReportCaption.Text = "Payroll"
        Me.lblReportCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Wages Account"
        '
        'txtWagesAcc
        '
        Me.txtWagesAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtWagesAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtWagesAcc.DefaultValue = CType(0, Long)
        Me.txtWagesAcc.EndOFListRequired = False
        Me.txtWagesAcc.FormattingEnabled = True
        Me.txtWagesAcc.Location = New System.Drawing.Point(111, 66)
        Me.txtWagesAcc.MyLabel = Nothing
        Me.txtWagesAcc.Name = "txtWagesAcc"
        Me.txtWagesAcc.Size = New System.Drawing.Size(256, 21)
        Me.txtWagesAcc.TabIndex = 2
        '
        'txtPR_Period
        '
        Me.txtPR_Period.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPR_Period.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtPR_Period.DefaultValue = CType(0, Long)
        Me.txtPR_Period.Enabled = False
        Me.txtPR_Period.EndOFListRequired = False
        Me.txtPR_Period.FormattingEnabled = True
        Me.txtPR_Period.Location = New System.Drawing.Point(578, 7)
        Me.txtPR_Period.MyLabel = Nothing
        Me.txtPR_Period.Name = "txtPR_Period"
        Me.txtPR_Period.Size = New System.Drawing.Size(130, 21)
        Me.txtPR_Period.TabIndex = 4
        Me.txtPR_Period.TabStop = False
        '
        'cmdGenReport
        '
        Me.cmdGenReport.BackColor = System.Drawing.Color.White
        Me.cmdGenReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGenReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenReport.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdGenReport.Image = Global.QUATATIX.My.Resources.icons.Done_icon
        Me.cmdGenReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGenReport.Location = New System.Drawing.Point(572, 62)
        Me.cmdGenReport.Name = "cmdGenReport"
        Me.cmdGenReport.Size = New System.Drawing.Size(136, 26)
        Me.cmdGenReport.TabIndex = 7
        Me.cmdGenReport.Text = "Generate Payroll"
        Me.cmdGenReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdGenReport.UseVisualStyleBackColor = True
        '
        'txtPR_TO_Date
        '
        Me.txtPR_TO_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtPR_TO_Date.Location = New System.Drawing.Point(607, 35)
        Me.txtPR_TO_Date.MyLabel = Nothing
        Me.txtPR_TO_Date.Name = "txtPR_TO_Date"
        Me.txtPR_TO_Date.Size = New System.Drawing.Size(101, 20)
        Me.txtPR_TO_Date.TabIndex = 6
        '
        'txtPR_ST_Date
        '
        Me.txtPR_ST_Date.CustomFormat = "M/d/yyyy"
        Me.txtPR_ST_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtPR_ST_Date.Location = New System.Drawing.Point(471, 35)
        Me.txtPR_ST_Date.MyLabel = Nothing
        Me.txtPR_ST_Date.Name = "txtPR_ST_Date"
        Me.txtPR_ST_Date.Size = New System.Drawing.Size(101, 20)
        Me.txtPR_ST_Date.TabIndex = 5
        '
        'txtVcDate
        '
        Me.txtVcDate.CustomFormat = "M/d/yyyy"
        Me.txtVcDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtVcDate.Location = New System.Drawing.Point(266, 11)
        Me.txtVcDate.MyLabel = Nothing
        Me.txtVcDate.Name = "txtVcDate"
        Me.txtVcDate.Size = New System.Drawing.Size(101, 20)
        Me.txtVcDate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(578, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "To"
        '
        'lblPeriodFrom
        '
        Me.lblPeriodFrom.AutoSize = True
        Me.lblPeriodFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodFrom.ForeColor = System.Drawing.Color.Black
        Me.lblPeriodFrom.Location = New System.Drawing.Point(384, 39)
        Me.lblPeriodFrom.Name = "lblPeriodFrom"
        Me.lblPeriodFrom.Size = New System.Drawing.Size(34, 13)
        Me.lblPeriodFrom.TabIndex = 9
        Me.lblPeriodFrom.Text = "From"
        '
        'lblPayPeriod
        '
        Me.lblPayPeriod.AutoSize = True
        Me.lblPayPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayPeriod.ForeColor = System.Drawing.Color.Black
        Me.lblPayPeriod.Location = New System.Drawing.Point(384, 11)
        Me.lblPayPeriod.Name = "lblPayPeriod"
        Me.lblPayPeriod.Size = New System.Drawing.Size(68, 13)
        Me.lblPayPeriod.TabIndex = 7
        Me.lblPayPeriod.Text = "Pay Period"
        '
        'txtPR_PeriodType
        '
        Me.txtPR_PeriodType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPR_PeriodType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtPR_PeriodType.DefaultValue = CType(0, Long)
        Me.txtPR_PeriodType.EndOFListRequired = False
        Me.txtPR_PeriodType.FormattingEnabled = True
        Me.txtPR_PeriodType.Location = New System.Drawing.Point(471, 7)
        Me.txtPR_PeriodType.MyLabel = Nothing
        Me.txtPR_PeriodType.Name = "txtPR_PeriodType"
        Me.txtPR_PeriodType.Size = New System.Drawing.Size(101, 21)
        Me.txtPR_PeriodType.TabIndex = 3
        '
        'lblWorker
        '
        Me.lblWorker.AutoSize = True
        Me.lblWorker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorker.ForeColor = System.Drawing.Color.Black
        Me.lblWorker.Location = New System.Drawing.Point(12, 42)
        Me.lblWorker.Name = "lblWorker"
        Me.lblWorker.Size = New System.Drawing.Size(48, 13)
        Me.lblWorker.TabIndex = 5
        Me.lblWorker.Text = "Worker"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Black
        Me.lblDate.Location = New System.Drawing.Point(230, 15)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(34, 13)
        Me.lblDate.TabIndex = 4
        Me.lblDate.Text = "Date"
        '
        'lblPayroll
        '
        Me.lblPayroll.AutoSize = True
        Me.lblPayroll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayroll.ForeColor = System.Drawing.Color.Black
        Me.lblPayroll.Location = New System.Drawing.Point(12, 15)
        Me.lblPayroll.Name = "lblPayroll"
        Me.lblPayroll.Size = New System.Drawing.Size(57, 13)
        Me.lblPayroll.TabIndex = 3
        Me.lblPayroll.Text = "Payroll #"
        '
        'txtWorker
        '
        Me.txtWorker.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtWorker.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtWorker.DefaultValue = CType(0, Long)
        Me.txtWorker.EndOFListRequired = False
        Me.txtWorker.FormattingEnabled = True
        Me.txtWorker.Location = New System.Drawing.Point(111, 38)
        Me.txtWorker.MyLabel = Nothing
        Me.txtWorker.Name = "txtWorker"
        Me.txtWorker.Size = New System.Drawing.Size(256, 21)
        Me.txtWorker.TabIndex = 1
        '
        'txtVCNumber
        '
        Me.txtVCNumber.AutoCap = False
        Me.txtVCNumber.AutoTab = True
        Me.txtVCNumber.BackColor = System.Drawing.Color.White
        Me.txtVCNumber.Location = New System.Drawing.Point(111, 11)
        Me.txtVCNumber.MyLabel = Nothing
        Me.txtVCNumber.Name = "txtVCNumber"
        Me.txtVCNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtVCNumber.TabIndex = 0
        Me.txtVCNumber.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdConfig)
        Me.Panel2.Controls.Add(Me.cmdDelete)
        Me.Panel2.Controls.Add(Me.cmdPrint)
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 418)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(852, 43)
        Me.Panel2.TabIndex = 1
        '
        'cmdConfig
        '
        Me.cmdConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfig.BackColor = System.Drawing.Color.White
        Me.cmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfig.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdConfig.Image = Global.QUATATIX.My.Resources.icons.Config_16
        Me.cmdConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdConfig.Location = New System.Drawing.Point(676, 7)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(85, 30)
        Me.cmdConfig.TabIndex = 45
        Me.cmdConfig.Text = "&Config"
        Me.cmdConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdDelete.BackColor = System.Drawing.Color.White
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(594, 8)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(74, 29)
        Me.cmdDelete.TabIndex = 34
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdPrint.BackColor = System.Drawing.Color.White
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPrint.Location = New System.Drawing.Point(512, 8)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(74, 29)
        Me.cmdPrint.TabIndex = 33
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(769, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(74, 29)
        Me.cmdCancel.TabIndex = 32
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.Enabled = False
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(430, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(74, 29)
        Me.cmdSave.TabIndex = 31
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'dgRecords
        '
        Me.dgRecords.DataSource = Nothing
        Me.dgRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRecords.GridBackColor = System.Drawing.Color.White
        Me.dgRecords.Location = New System.Drawing.Point(3, 3)
        Me.dgRecords.Name = "dgRecords"
        Me.dgRecords.Size = New System.Drawing.Size(838, 291)
        Me.dgRecords.SummaaryBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgRecords.SummaryFont = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgRecords.SummaryForeColor = System.Drawing.Color.Black
        Me.dgRecords.SumRowHeader = "SUM"
        Me.dgRecords.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 95)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(852, 323)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgRecords)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(844, 297)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Job Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgSummary)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(844, 297)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Summary"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgSummary
        '
        Me.dgSummary.DataSource = Nothing
        Me.dgSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSummary.GridBackColor = System.Drawing.Color.White
        Me.dgSummary.Location = New System.Drawing.Point(3, 3)
        Me.dgSummary.Name = "dgSummary"
        Me.dgSummary.Size = New System.Drawing.Size(838, 291)
        Me.dgSummary.SummaaryBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgSummary.SummaryFont = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSummary.SummaryForeColor = System.Drawing.Color.Black
        Me.dgSummary.SumRowHeader = "SUM"
        Me.dgSummary.TabIndex = 3
        '
        'frmPayroll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(852, 461)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPayroll"
        Me.Text = "Payroll"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtWorker As gbComboBox
    Friend WithEvents txtVCNumber As gbTextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblPayroll As System.Windows.Forms.Label
    Friend WithEvents lblWorker As System.Windows.Forms.Label
    Friend WithEvents lblPayPeriod As System.Windows.Forms.Label
    Friend WithEvents txtPR_PeriodType As gbComboBox
    Friend WithEvents lblPeriodFrom As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVcDate As gbDateTimePicker
    Friend WithEvents txtPR_ST_Date As gbDateTimePicker
    Friend WithEvents txtPR_TO_Date As gbDateTimePicker
    Friend WithEvents cmdGenReport As gbButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgRecords As QUATATIX.gbDataGrid
    Friend WithEvents txtPR_Period As gbComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtWagesAcc As gbComboBox
    Friend WithEvents cmdDelete As gbButton
    Friend WithEvents cmdPrint As gbButton
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents cmdSave As gbButton
    Friend WithEvents cmdConfig As gbButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgSummary As QUATATIX.gbDataGrid
    Friend WithEvents lblReportCaption As System.Windows.Forms.Label
End Class
