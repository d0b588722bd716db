<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobReg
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobReg))
        Dim config As New QuickFindReport
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.cmdPrint = New QUATATIX.gbButton(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdGenerate = New QUATATIX.gbButton(Me.components)
        Me.lblReportCaption = New System.Windows.Forms.Label
        Me.dgRecords = New QUATATIX.gbDataGrid
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenInvoice = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkItemAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkTiralDoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SendToActiveWorkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblTrialStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblAllotmentDate = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblCompleted = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblFinalDelDate = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblBalance = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblFinalLocation = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblRecords = New System.Windows.Forms.ToolStripStatusLabel
        Me.cnrRecords = New System.Windows.Forms.SplitContainer
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.dgChildProcess = New QUATATIX.gbDataGrid
        Me.pnlWorkerDropBox = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.dgAllotment = New QUATATIX.gbDataGrid
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdAllitAll = New System.Windows.Forms.ToolStripSplitButton
        Me.TodaysAllotmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrintAllotmentSlip = New System.Windows.Forms.ToolStripSplitButton
        Me.WithoutMeasurementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgCollection = New QUATATIX.gbDataGrid
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.cmdTodayDelv = New System.Windows.Forms.ToolStripSplitButton
        Me.cmdAllDlv = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtLocations = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtActiveWorker = New QUATATIX.gbDgvCombo(Me.components)
        Me.lblWorker = New System.Windows.Forms.Label
        Me.MyIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.QuickFindReportDialog1 = New QUATATIX.QuickFindReportDialog(Me.components)
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.cnrRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cnrRecords.Panel1.SuspendLayout()
        Me.cnrRecords.Panel2.SuspendLayout()
        Me.cnrRecords.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlWorkerDropBox.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblPeriod)
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdGenerate)
        Me.Panel1.Controls.Add(Me.lblReportCaption)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(929, 60)
        Me.Panel1.TabIndex = 4
        '
        'lblPeriod
        '
        Me.lblPeriod.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPeriod.AutoSize = True
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeriod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPeriod.Location = New System.Drawing.Point(157, 24)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(10, 13)
        Me.lblPeriod.TabIndex = 13
        Me.lblPeriod.Text = "-"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdPrint.BackColor = System.Drawing.Color.White
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdPrint.Image = My.Resources.icons.print16
        Me.cmdPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPrint.Location = New System.Drawing.Point(766, 18)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(74, 30)
        Me.cmdPrint.TabIndex = 12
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
        Me.cmdCancel.Location = New System.Drawing.Point(846, 18)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(74, 30)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdGenerate
        '
        Me.cmdGenerate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdGenerate.BackColor = System.Drawing.Color.White
        Me.cmdGenerate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenerate.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdGenerate.Image = My.Resources.icons.Done_icon
        Me.cmdGenerate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGenerate.Location = New System.Drawing.Point(631, 18)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(129, 30)
        Me.cmdGenerate.TabIndex = 9
        Me.cmdGenerate.Text = "&Generate Report"
        Me.cmdGenerate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdGenerate.UseVisualStyleBackColor = True
        '
        'lblReportCaption
        '
        Me.lblReportCaption.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblReportCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportCaption.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblReportCaption.Image = CType(resources.GetObject("lblReportCaption.Image"), System.Drawing.Image)
        Me.lblReportCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblReportCaption.Location = New System.Drawing.Point(12, 13)
        Me.lblReportCaption.Name = "lblReportCaption"
        Me.lblReportCaption.Size = New System.Drawing.Size(139, 35)
        Me.lblReportCaption.TabIndex = 5
        Me.lblReportCaption.Text = "Job Register"
        Me.lblReportCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgRecords
        '
        Me.dgRecords.AllowDrop = True
        Me.dgRecords.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgRecords.DataSource = Nothing
        Me.dgRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRecords.GridBackColor = System.Drawing.Color.White
        Me.dgRecords.Location = New System.Drawing.Point(0, 0)
        Me.dgRecords.Name = "dgRecords"
        Me.dgRecords.Size = New System.Drawing.Size(929, 269)
        Me.dgRecords.SummaaryBackColor = System.Drawing.Color.LightSkyBlue
        Me.dgRecords.SummaryFont = Nothing
        Me.dgRecords.SummaryForeColor = System.Drawing.Color.Black
        Me.dgRecords.SumRowHeader = "SUM"
        Me.dgRecords.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenInvoice, Me.MarkItemAsToolStripMenuItem, Me.MarkTiralDoneToolStripMenuItem, Me.SendToActiveWorkerToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(235, 92)
        '
        'mnuOpenInvoice
        '
        Me.mnuOpenInvoice.Name = "mnuOpenInvoice"
        Me.mnuOpenInvoice.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuOpenInvoice.Size = New System.Drawing.Size(234, 22)
        Me.mnuOpenInvoice.Text = "Open Invoice"
        '
        'MarkItemAsToolStripMenuItem
        '
        Me.MarkItemAsToolStripMenuItem.Name = "MarkItemAsToolStripMenuItem"
        Me.MarkItemAsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MarkItemAsToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.MarkItemAsToolStripMenuItem.Text = "Mark as delivered"
        '
        'MarkTiralDoneToolStripMenuItem
        '
        Me.MarkTiralDoneToolStripMenuItem.Name = "MarkTiralDoneToolStripMenuItem"
        Me.MarkTiralDoneToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.MarkTiralDoneToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.MarkTiralDoneToolStripMenuItem.Text = "Mark trial as done"
        '
        'SendToActiveWorkerToolStripMenuItem
        '
        Me.SendToActiveWorkerToolStripMenuItem.Enabled = False
        Me.SendToActiveWorkerToolStripMenuItem.Name = "SendToActiveWorkerToolStripMenuItem"
        Me.SendToActiveWorkerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.SendToActiveWorkerToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.SendToActiveWorkerToolStripMenuItem.Text = "Send to Active worker"
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "Done-icon.png")
        Me.imgList.Images.SetKeyName(1, "Not Done.png")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTrialStatus, Me.lblAllotmentDate, Me.lblCompleted, Me.lblFinalDelDate, Me.lblBalance, Me.lblFinalLocation, Me.lblRecords})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 453)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(929, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblTrialStatus
        '
        Me.lblTrialStatus.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialStatus.Name = "lblTrialStatus"
        Me.lblTrialStatus.Size = New System.Drawing.Size(130, 17)
        Me.lblTrialStatus.Spring = True
        Me.lblTrialStatus.Text = "Trial"
        '
        'lblAllotmentDate
        '
        Me.lblAllotmentDate.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllotmentDate.Name = "lblAllotmentDate"
        Me.lblAllotmentDate.Size = New System.Drawing.Size(130, 17)
        Me.lblAllotmentDate.Spring = True
        Me.lblAllotmentDate.Text = "Assign date"
        '
        'lblCompleted
        '
        Me.lblCompleted.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompleted.Name = "lblCompleted"
        Me.lblCompleted.Size = New System.Drawing.Size(130, 17)
        Me.lblCompleted.Spring = True
        Me.lblCompleted.Text = "Completed date"
        '
        'lblFinalDelDate
        '
        Me.lblFinalDelDate.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinalDelDate.Name = "lblFinalDelDate"
        Me.lblFinalDelDate.Size = New System.Drawing.Size(130, 17)
        Me.lblFinalDelDate.Spring = True
        Me.lblFinalDelDate.Text = "Delivered Date"
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.Navy
        Me.lblBalance.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.White
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(130, 17)
        Me.lblBalance.Spring = True
        Me.lblBalance.Text = "Balance: 0.00"
        '
        'lblFinalLocation
        '
        Me.lblFinalLocation.BackColor = System.Drawing.Color.DarkGreen
        Me.lblFinalLocation.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinalLocation.ForeColor = System.Drawing.Color.White
        Me.lblFinalLocation.Name = "lblFinalLocation"
        Me.lblFinalLocation.Size = New System.Drawing.Size(130, 17)
        Me.lblFinalLocation.Spring = True
        Me.lblFinalLocation.Text = "Final Location"
        '
        'lblRecords
        '
        Me.lblRecords.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblRecords.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(130, 17)
        Me.lblRecords.Spring = True
        Me.lblRecords.Text = "0 of 0"
        '
        'cnrRecords
        '
        Me.cnrRecords.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cnrRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cnrRecords.Location = New System.Drawing.Point(0, 60)
        Me.cnrRecords.Name = "cnrRecords"
        Me.cnrRecords.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'cnrRecords.Panel1
        '
        Me.cnrRecords.Panel1.Controls.Add(Me.dgRecords)
        '
        'cnrRecords.Panel2
        '
        Me.cnrRecords.Panel2.Controls.Add(Me.SplitContainer1)
        Me.cnrRecords.Size = New System.Drawing.Size(929, 393)
        Me.cnrRecords.SplitterDistance = 269
        Me.cnrRecords.TabIndex = 6
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgChildProcess)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlWorkerDropBox)
        Me.SplitContainer1.Size = New System.Drawing.Size(929, 120)
        Me.SplitContainer1.SplitterDistance = 467
        Me.SplitContainer1.TabIndex = 0
        '
        'dgChildProcess
        '
        Me.dgChildProcess.AllowDrop = True
        Me.dgChildProcess.BackColor = System.Drawing.Color.White
        Me.dgChildProcess.DataSource = Nothing
        Me.dgChildProcess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgChildProcess.GridBackColor = System.Drawing.Color.White
        Me.dgChildProcess.Location = New System.Drawing.Point(0, 0)
        Me.dgChildProcess.Name = "dgChildProcess"
        Me.dgChildProcess.Size = New System.Drawing.Size(467, 120)
        Me.dgChildProcess.SummaaryBackColor = System.Drawing.Color.LightSkyBlue
        Me.dgChildProcess.SummaryFont = Nothing
        Me.dgChildProcess.SummaryForeColor = System.Drawing.Color.Black
        Me.dgChildProcess.SumRowHeader = "SUM"
        Me.dgChildProcess.TabIndex = 1
        '
        'pnlWorkerDropBox
        '
        Me.pnlWorkerDropBox.AllowDrop = True
        Me.pnlWorkerDropBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlWorkerDropBox.Controls.Add(Me.TabControl1)
        Me.pnlWorkerDropBox.Controls.Add(Me.Panel2)
        Me.pnlWorkerDropBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWorkerDropBox.Location = New System.Drawing.Point(0, 0)
        Me.pnlWorkerDropBox.Name = "pnlWorkerDropBox"
        Me.pnlWorkerDropBox.Size = New System.Drawing.Size(458, 120)
        Me.pnlWorkerDropBox.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(458, 86)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgAllotment)
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(450, 60)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Jobs Allotment"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgAllotment
        '
        Me.dgAllotment.AllowDrop = True
        Me.dgAllotment.BackColor = System.Drawing.Color.Silver
        Me.dgAllotment.DataSource = Nothing
        Me.dgAllotment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgAllotment.GridBackColor = System.Drawing.Color.White
        Me.dgAllotment.Location = New System.Drawing.Point(3, 3)
        Me.dgAllotment.Name = "dgAllotment"
        Me.dgAllotment.Size = New System.Drawing.Size(444, 29)
        Me.dgAllotment.SummaaryBackColor = System.Drawing.Color.LightSkyBlue
        Me.dgAllotment.SummaryFont = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgAllotment.SummaryForeColor = System.Drawing.Color.Black
        Me.dgAllotment.SumRowHeader = "SUM"
        Me.dgAllotment.TabIndex = 3
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAllitAll, Me.cmdPrintAllotmentSlip})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 32)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(444, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdAllitAll
        '
        Me.cmdAllitAll.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TodaysAllotmentToolStripMenuItem})
        Me.cmdAllitAll.Image = My.Resources.icons.Ok16
        Me.cmdAllitAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAllitAll.Name = "cmdAllitAll"
        Me.cmdAllitAll.Size = New System.Drawing.Size(107, 22)
        Me.cmdAllitAll.Text = "Allot All Jobs"
        '
        'TodaysAllotmentToolStripMenuItem
        '
        Me.TodaysAllotmentToolStripMenuItem.Name = "TodaysAllotmentToolStripMenuItem"
        Me.TodaysAllotmentToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.TodaysAllotmentToolStripMenuItem.Text = "Today's Allotment"
        '
        'cmdPrintAllotmentSlip
        '
        Me.cmdPrintAllotmentSlip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WithoutMeasurementToolStripMenuItem})
        Me.cmdPrintAllotmentSlip.Image = My.Resources.icons.print16
        Me.cmdPrintAllotmentSlip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrintAllotmentSlip.Name = "cmdPrintAllotmentSlip"
        Me.cmdPrintAllotmentSlip.Size = New System.Drawing.Size(147, 22)
        Me.cmdPrintAllotmentSlip.Text = "Print Allotment Slips"
        '
        'WithoutMeasurementToolStripMenuItem
        '
        Me.WithoutMeasurementToolStripMenuItem.Name = "WithoutMeasurementToolStripMenuItem"
        Me.WithoutMeasurementToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.WithoutMeasurementToolStripMenuItem.Text = "Without Measurement"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgCollection)
        Me.TabPage2.Controls.Add(Me.ToolStrip2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(450, 160)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Job Collection "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgCollection
        '
        Me.dgCollection.AllowDrop = True
        Me.dgCollection.BackColor = System.Drawing.Color.Silver
        Me.dgCollection.DataSource = Nothing
        Me.dgCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCollection.GridBackColor = System.Drawing.Color.White
        Me.dgCollection.Location = New System.Drawing.Point(3, 3)
        Me.dgCollection.Name = "dgCollection"
        Me.dgCollection.Size = New System.Drawing.Size(444, 129)
        Me.dgCollection.SummaaryBackColor = System.Drawing.Color.LightSkyBlue
        Me.dgCollection.SummaryFont = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgCollection.SummaryForeColor = System.Drawing.Color.Black
        Me.dgCollection.SumRowHeader = "SUM"
        Me.dgCollection.TabIndex = 5
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdTodayDelv, Me.ToolStripLabel1, Me.txtLocations, Me.ToolStripButton1})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 132)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(444, 25)
        Me.ToolStrip2.TabIndex = 6
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdTodayDelv
        '
        Me.cmdTodayDelv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAllDlv})
        Me.cmdTodayDelv.Image = My.Resources.icons.Search16
        Me.cmdTodayDelv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTodayDelv.Name = "cmdTodayDelv"
        Me.cmdTodayDelv.Size = New System.Drawing.Size(132, 22)
        Me.cmdTodayDelv.Text = "Today's deliveries"
        '
        'cmdAllDlv
        '
        Me.cmdAllDlv.Name = "cmdAllDlv"
        Me.cmdAllDlv.Size = New System.Drawing.Size(140, 22)
        Me.cmdAllDlv.Text = "All deliveries"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripLabel1.Text = "Location"
        '
        'txtLocations
        '
        Me.txtLocations.Name = "txtLocations"
        Me.txtLocations.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.icons.Ok16
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(101, 22)
        Me.ToolStripButton1.Text = "Finish process"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtActiveWorker)
        Me.Panel2.Controls.Add(Me.lblWorker)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(458, 34)
        Me.Panel2.TabIndex = 2
        '
        'txtActiveWorker
        '
        Me.txtActiveWorker.AutoCap = False
        Me.txtActiveWorker.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtActiveWorker.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtActiveWorker.AutoTab = True
        Me.txtActiveWorker.BackColor = System.Drawing.Color.White
        Me.txtActiveWorker.DataSource = Nothing
        Me.txtActiveWorker.DisplayMember = Nothing
        Me.txtActiveWorker.DropDownColor = System.Drawing.Color.AliceBlue
        Me.txtActiveWorker.EndOFListRequired = False
        Me.txtActiveWorker.Location = New System.Drawing.Point(97, 5)
        Me.txtActiveWorker.MyLabel = Nothing
        Me.txtActiveWorker.Name = "txtActiveWorker"
        Me.txtActiveWorker.Records = Nothing
        Me.txtActiveWorker.SelectedItem = Nothing
        Me.txtActiveWorker.Size = New System.Drawing.Size(292, 20)
        Me.txtActiveWorker.TabIndex = 1
        Me.txtActiveWorker.Value = Nothing
        Me.txtActiveWorker.ValueMember = Nothing
        '
        'lblWorker
        '
        Me.lblWorker.AutoSize = True
        Me.lblWorker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorker.Location = New System.Drawing.Point(3, 9)
        Me.lblWorker.Name = "lblWorker"
        Me.lblWorker.Size = New System.Drawing.Size(88, 13)
        Me.lblWorker.TabIndex = 0
        Me.lblWorker.Text = "Active Worker"
        '
        'MyIcons
        '
        Me.MyIcons.ImageStream = CType(resources.GetObject("MyIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.MyIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.MyIcons.Images.SetKeyName(0, "man-icon.png")
        '
        'QuickFindReportDialog1
        '
        Me.QuickFindReportDialog1.CustomersDatasource = Nothing
        config.CustomerID = 0
        config.FindBy = QUATATIX.bradeRix.Common.Common.QuickFindFindByEnum.Barcode
        config.InvoiceNumber = Nothing
        config.LookIN = QUATATIX.bradeRix.Common.Common.QuickFindLookINEnum.InvoiceBarcode
        config.SearchTerm = Nothing
        Me.QuickFindReportDialog1.ReportConfig = config
        '
        'frmJobReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(929, 475)
        Me.Controls.Add(Me.cnrRecords)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJobReg"
        Me.Text = "Job Register"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.cnrRecords.Panel1.ResumeLayout(False)
        Me.cnrRecords.Panel2.ResumeLayout(False)
        CType(Me.cnrRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cnrRecords.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlWorkerDropBox.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblReportCaption As System.Windows.Forms.Label
    Friend WithEvents dgRecords As gbDataGrid
    Friend WithEvents cmdGenerate As gbButton
    Friend WithEvents QuickFindReportDialog1 As QUATATIX.QuickFindReportDialog
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents cmdPrint As QUATATIX.gbButton
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpenInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblFinalDelDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblFinalLocation As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblRecords As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTrialStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblCompleted As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblAllotmentDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cnrRecords As System.Windows.Forms.SplitContainer
    Friend WithEvents dgChildProcess As QUATATIX.gbDataGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents MarkItemAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkTiralDoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlWorkerDropBox As System.Windows.Forms.Panel
    Friend WithEvents lblWorker As System.Windows.Forms.Label
    Friend WithEvents txtActiveWorker As QUATATIX.gbDgvCombo
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgAllotment As QUATATIX.gbDataGrid
    Friend WithEvents MyIcons As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents dgCollection As QUATATIX.gbDataGrid
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdTodayDelv As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents cmdAllDlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtLocations As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdPrintAllotmentSlip As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents WithoutMeasurementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBalance As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SendToActiveWorkerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdAllitAll As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TodaysAllotmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
