<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoice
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoice))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.pnlMeta = New System.Windows.Forms.Panel()
    Me.lblReportCaption = New System.Windows.Forms.Label()
    Me.txtDelDate = New gbControls.gbDateTimePicker(Me.components)
    Me.lblDelDate = New System.Windows.Forms.Label()
    Me.txtPreority = New gbControls.gbComboBox(Me.components)
    Me.lblPriority = New System.Windows.Forms.Label()
    Me.lnkEditCustomer = New System.Windows.Forms.LinkLabel()
    Me.lnkAddNewCustomer = New System.Windows.Forms.LinkLabel()
    Me.txtTrialDate = New gbControls.gbDateTimePicker(Me.components)
    Me.lblTrialDate = New System.Windows.Forms.Label()
    Me.txtMobile = New gbControls.gbTextBox(Me.components)
    Me.lblMobile = New System.Windows.Forms.Label()
    Me.txtCustomer = New gbControls.gbDgvCombo(Me.components)
    Me.lblCustomer = New System.Windows.Forms.Label()
    Me.lblAddress = New System.Windows.Forms.Label()
    Me.lblDate = New System.Windows.Forms.Label()
    Me.txtDate = New gbControls.gbDateTimePicker(Me.components)
    Me.lblInvNumber = New System.Windows.Forms.Label()
    Me.txtInvNum = New gbControls.gbTextBox(Me.components)
    Me.txtAddress = New gbControls.gbTextBox(Me.components)
    Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.bgWkrPost = New System.ComponentModel.BackgroundWorker()
    Me.mnuQuickTask = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.NewCustomnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.EditCustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.FocusItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtReceiptAmount = New gbControls.gbNumBox(Me.components)
    Me.txtReceiptAccount = New gbControls.gbComboBox(Me.components)
    Me.lblInvStatusED = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.cmdConfig = New gbControls.gbButton(Me.components)
    Me.txtCancelled = New gbControls.gbComboBox(Me.components)
    Me.cmdDelete = New gbControls.gbButton(Me.components)
    Me.cmdPrint = New gbControls.gbButton(Me.components)
    Me.cmdCancel = New gbControls.gbButton(Me.components)
    Me.cmdSave = New gbControls.gbButton(Me.components)
    Me.lblRoundedOff = New System.Windows.Forms.Label()
    Me.txtRoundedOff = New gbControls.gbNumBox(Me.components)
    Me.lblGTotal = New System.Windows.Forms.Label()
    Me.lblTaxTotal = New System.Windows.Forms.Label()
    Me.lblSubTotal = New System.Windows.Forms.Label()
    Me.txtGtotal = New gbControls.gbNumBox(Me.components)
    Me.txtTaxAmount = New gbControls.gbNumBox(Me.components)
    Me.txtSubTotal = New gbControls.gbNumBox(Me.components)
    Me.lblRemark = New System.Windows.Forms.Label()
    Me.txtRemark = New gbControls.gbTextBox(Me.components)
    Me.pnlLines = New System.Windows.Forms.Panel()
    Me.tbMain = New System.Windows.Forms.TabControl()
    Me.TabPage1 = New System.Windows.Forms.TabPage()
    Me.dgItems = New gbControls.gbDataGrid()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.cmdCopy = New gbControls.gbButton(Me.components)
    Me.GbButton1 = New gbControls.gbButton(Me.components)
    Me.GbButton6 = New gbControls.gbButton(Me.components)
    Me.TabPage2 = New System.Windows.Forms.TabPage()
    Me.pnlTaxNSalesDetails = New System.Windows.Forms.TableLayoutPanel()
    Me.dgTax = New gbControls.gbDataGrid()
    Me.dgSales = New gbControls.gbDataGrid()
    Me.TabPage3 = New System.Windows.Forms.TabPage()
    Me.dgJobStatus = New gbControls.gbDataGrid()
    Me.MyToolHelp = New System.Windows.Forms.ToolTip(Me.components)
    Me.pnlMeta.SuspendLayout()
    Me.mnuQuickTask.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.Panel4.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.pnlLines.SuspendLayout()
    Me.tbMain.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    Me.pnlTaxNSalesDetails.SuspendLayout()
    Me.TabPage3.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlMeta
    '
    Me.pnlMeta.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
    Me.pnlMeta.Controls.Add(Me.lblReportCaption)
    Me.pnlMeta.Controls.Add(Me.txtDelDate)
    Me.pnlMeta.Controls.Add(Me.txtPreority)
    Me.pnlMeta.Controls.Add(Me.lblPriority)
    Me.pnlMeta.Controls.Add(Me.lnkEditCustomer)
    Me.pnlMeta.Controls.Add(Me.lnkAddNewCustomer)
    Me.pnlMeta.Controls.Add(Me.txtTrialDate)
    Me.pnlMeta.Controls.Add(Me.txtMobile)
    Me.pnlMeta.Controls.Add(Me.txtCustomer)
    Me.pnlMeta.Controls.Add(Me.lblTrialDate)
    Me.pnlMeta.Controls.Add(Me.lblDelDate)
    Me.pnlMeta.Controls.Add(Me.lblAddress)
    Me.pnlMeta.Controls.Add(Me.lblMobile)
    Me.pnlMeta.Controls.Add(Me.lblCustomer)
    Me.pnlMeta.Controls.Add(Me.lblDate)
    Me.pnlMeta.Controls.Add(Me.txtDate)
    Me.pnlMeta.Controls.Add(Me.lblInvNumber)
    Me.pnlMeta.Controls.Add(Me.txtInvNum)
    Me.pnlMeta.Controls.Add(Me.txtAddress)
    Me.pnlMeta.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlMeta.Location = New System.Drawing.Point(0, 0)
    Me.pnlMeta.Name = "pnlMeta"
    Me.pnlMeta.Size = New System.Drawing.Size(966, 91)
    Me.pnlMeta.TabIndex = 0
    Me.pnlMeta.TabStop = True
    '
    'lblReportCaption
    '
    Me.lblReportCaption.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.lblReportCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblReportCaption.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.lblReportCaption.Image = CType(resources.GetObject("lblReportCaption.Image"), System.Drawing.Image)
    Me.lblReportCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.lblReportCaption.Location = New System.Drawing.Point(863, 6)
    Me.lblReportCaption.Name = "lblReportCaption"
    Me.lblReportCaption.Size = New System.Drawing.Size(91, 35)
    Me.lblReportCaption.TabIndex = 2505
    Me.lblReportCaption.Text = "Invoice"
    Me.lblReportCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtDelDate
    '
    Me.txtDelDate.CustomFormat = "M/d/yyyy"
    Me.txtDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtDelDate.Location = New System.Drawing.Point(677, 11)
    Me.txtDelDate.MyLabel = Me.lblDelDate
    Me.txtDelDate.Name = "txtDelDate"
    Me.txtDelDate.Size = New System.Drawing.Size(106, 20)
    Me.txtDelDate.TabIndex = 3
    Me.txtDelDate.Value = New Date(2015, 3, 4, 17, 58, 45, 0)
    '
    'lblDelDate
    '
    Me.lblDelDate.AutoSize = True
    Me.lblDelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDelDate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDelDate.Location = New System.Drawing.Point(587, 15)
    Me.lblDelDate.Name = "lblDelDate"
    Me.lblDelDate.Size = New System.Drawing.Size(84, 13)
    Me.lblDelDate.TabIndex = 17
    Me.lblDelDate.Text = "Delivery Date"
    '
    'txtPreority
    '
    Me.txtPreority.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.txtPreority.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.txtPreority.DefaultValue = CType(0, Long)
    Me.txtPreority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.txtPreority.EndOFListRequired = False
    Me.txtPreority.FormattingEnabled = True
    Me.txtPreority.Location = New System.Drawing.Point(108, 38)
    Me.txtPreority.MyLabel = Me.lblPriority
    Me.txtPreority.Name = "txtPreority"
    Me.txtPreority.Size = New System.Drawing.Size(108, 21)
    Me.txtPreority.TabIndex = 4
    '
    'lblPriority
    '
    Me.lblPriority.AutoSize = True
    Me.lblPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblPriority.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblPriority.Location = New System.Drawing.Point(12, 42)
    Me.lblPriority.Name = "lblPriority"
    Me.lblPriority.Size = New System.Drawing.Size(50, 13)
    Me.lblPriority.TabIndex = 2504
    Me.lblPriority.Text = "Preoirty"
    '
    'lnkEditCustomer
    '
    Me.lnkEditCustomer.AutoSize = True
    Me.lnkEditCustomer.Location = New System.Drawing.Point(556, 42)
    Me.lnkEditCustomer.Name = "lnkEditCustomer"
    Me.lnkEditCustomer.Size = New System.Drawing.Size(25, 13)
    Me.lnkEditCustomer.TabIndex = 2501
    Me.lnkEditCustomer.TabStop = True
    Me.lnkEditCustomer.Text = "Edit"
    '
    'lnkAddNewCustomer
    '
    Me.lnkAddNewCustomer.AutoSize = True
    Me.lnkAddNewCustomer.Location = New System.Drawing.Point(520, 42)
    Me.lnkAddNewCustomer.Name = "lnkAddNewCustomer"
    Me.lnkAddNewCustomer.Size = New System.Drawing.Size(29, 13)
    Me.lnkAddNewCustomer.TabIndex = 2500
    Me.lnkAddNewCustomer.TabStop = True
    Me.lnkAddNewCustomer.Text = "&New"
    '
    'txtTrialDate
    '
    Me.txtTrialDate.CustomFormat = "M/d/yyyy"
    Me.txtTrialDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtTrialDate.Location = New System.Drawing.Point(475, 11)
    Me.txtTrialDate.MyLabel = Me.lblTrialDate
    Me.txtTrialDate.Name = "txtTrialDate"
    Me.txtTrialDate.Size = New System.Drawing.Size(106, 20)
    Me.txtTrialDate.TabIndex = 2
    Me.txtTrialDate.Value = New Date(2015, 3, 4, 17, 58, 45, 0)
    '
    'lblTrialDate
    '
    Me.lblTrialDate.AutoSize = True
    Me.lblTrialDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTrialDate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblTrialDate.Location = New System.Drawing.Point(406, 15)
    Me.lblTrialDate.Name = "lblTrialDate"
    Me.lblTrialDate.Size = New System.Drawing.Size(63, 13)
    Me.lblTrialDate.TabIndex = 19
    Me.lblTrialDate.Text = "Trial Date"
    '
    'txtMobile
    '
    Me.txtMobile.AutoCap = False
    Me.txtMobile.AutoTab = True
    Me.txtMobile.BackColor = System.Drawing.Color.White
    Me.txtMobile.Location = New System.Drawing.Point(294, 64)
    Me.txtMobile.MyLabel = Me.lblMobile
    Me.txtMobile.Name = "txtMobile"
    Me.txtMobile.Size = New System.Drawing.Size(223, 20)
    Me.txtMobile.TabIndex = 6
    '
    'lblMobile
    '
    Me.lblMobile.AutoSize = True
    Me.lblMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMobile.ForeColor = System.Drawing.Color.Black
    Me.lblMobile.Location = New System.Drawing.Point(229, 68)
    Me.lblMobile.Name = "lblMobile"
    Me.lblMobile.Size = New System.Drawing.Size(44, 13)
    Me.lblMobile.TabIndex = 13
    Me.lblMobile.Text = "Mobile"
    '
    'txtCustomer
    '
    Me.txtCustomer.AutoCap = False
    Me.txtCustomer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.txtCustomer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
    Me.txtCustomer.AutoTab = True
    Me.txtCustomer.BackColor = System.Drawing.Color.White
    Me.txtCustomer.DataSource = Nothing
    Me.txtCustomer.DisplayMember = Nothing
    Me.txtCustomer.DropDownColor = System.Drawing.Color.AliceBlue
    Me.txtCustomer.EndOFListRequired = False
    Me.txtCustomer.Location = New System.Drawing.Point(294, 38)
    Me.txtCustomer.MyLabel = Me.lblCustomer
    Me.txtCustomer.Name = "txtCustomer"
    Me.txtCustomer.Records = Nothing
    Me.txtCustomer.SelectedItem = Nothing
    Me.txtCustomer.Size = New System.Drawing.Size(223, 20)
    Me.txtCustomer.TabIndex = 5
    Me.MyToolHelp.SetToolTip(Me.txtCustomer, "Select customer ,if not exists, then create new")
    Me.txtCustomer.Value = Nothing
    Me.txtCustomer.ValueMember = Nothing
    '
    'lblCustomer
    '
    Me.lblCustomer.AutoSize = True
    Me.lblCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCustomer.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCustomer.Location = New System.Drawing.Point(229, 42)
    Me.lblCustomer.Name = "lblCustomer"
    Me.lblCustomer.Size = New System.Drawing.Size(59, 13)
    Me.lblCustomer.TabIndex = 7
    Me.lblCustomer.Text = "Customer"
    '
    'lblAddress
    '
    Me.lblAddress.AutoSize = True
    Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblAddress.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblAddress.Location = New System.Drawing.Point(587, 42)
    Me.lblAddress.Name = "lblAddress"
    Me.lblAddress.Size = New System.Drawing.Size(52, 13)
    Me.lblAddress.TabIndex = 15
    Me.lblAddress.Text = "Address"
    '
    'lblDate
    '
    Me.lblDate.AutoSize = True
    Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDate.Location = New System.Drawing.Point(229, 15)
    Me.lblDate.Name = "lblDate"
    Me.lblDate.Size = New System.Drawing.Size(34, 13)
    Me.lblDate.TabIndex = 6
    Me.lblDate.Text = "Date"
    '
    'txtDate
    '
    Me.txtDate.CustomFormat = "M/d/yyyy"
    Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtDate.Location = New System.Drawing.Point(294, 11)
    Me.txtDate.MyLabel = Me.lblDate
    Me.txtDate.Name = "txtDate"
    Me.txtDate.Size = New System.Drawing.Size(106, 20)
    Me.txtDate.TabIndex = 1
    Me.MyToolHelp.SetToolTip(Me.txtDate, "Invoice Date")
    Me.txtDate.Value = New Date(2015, 3, 4, 17, 58, 45, 0)
    '
    'lblInvNumber
    '
    Me.lblInvNumber.AutoSize = True
    Me.lblInvNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblInvNumber.Location = New System.Drawing.Point(12, 15)
    Me.lblInvNumber.Name = "lblInvNumber"
    Me.lblInvNumber.Size = New System.Drawing.Size(37, 13)
    Me.lblInvNumber.TabIndex = 4
    Me.lblInvNumber.Text = "Inv #"
    '
    'txtInvNum
    '
    Me.txtInvNum.AutoCap = False
    Me.txtInvNum.AutoTab = True
    Me.txtInvNum.BackColor = System.Drawing.Color.White
    Me.txtInvNum.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtInvNum.Location = New System.Drawing.Point(108, 11)
    Me.txtInvNum.MyLabel = Me.lblInvNumber
    Me.txtInvNum.Name = "txtInvNum"
    Me.txtInvNum.Size = New System.Drawing.Size(108, 20)
    Me.txtInvNum.TabIndex = 0
    '
    'txtAddress
    '
    Me.txtAddress.AutoCap = False
    Me.txtAddress.AutoTab = True
    Me.txtAddress.BackColor = System.Drawing.Color.White
    Me.txtAddress.Location = New System.Drawing.Point(677, 39)
    Me.txtAddress.Multiline = True
    Me.txtAddress.MyLabel = Me.lblAddress
    Me.txtAddress.Name = "txtAddress"
    Me.txtAddress.Size = New System.Drawing.Size(180, 38)
    Me.txtAddress.TabIndex = 7
    '
    'Column1
    '
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
    Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
    Me.Column1.HeaderText = "Column1"
    Me.Column1.Name = "Column1"
    '
    'Column2
    '
    Me.Column2.HeaderText = "Column2"
    Me.Column2.Name = "Column2"
    '
    'mnuQuickTask
    '
    Me.mnuQuickTask.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCustomnerToolStripMenuItem, Me.EditCustomerToolStripMenuItem, Me.FocusItemsToolStripMenuItem})
    Me.mnuQuickTask.Name = "mnuQuickTask"
    Me.mnuQuickTask.Size = New System.Drawing.Size(203, 70)
    '
    'NewCustomnerToolStripMenuItem
    '
    Me.NewCustomnerToolStripMenuItem.Name = "NewCustomnerToolStripMenuItem"
    Me.NewCustomnerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
    Me.NewCustomnerToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
    Me.NewCustomnerToolStripMenuItem.Text = "New Customner"
    '
    'EditCustomerToolStripMenuItem
    '
    Me.EditCustomerToolStripMenuItem.Name = "EditCustomerToolStripMenuItem"
    Me.EditCustomerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
    Me.EditCustomerToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
    Me.EditCustomerToolStripMenuItem.Text = "Edit Customer"
    '
    'FocusItemsToolStripMenuItem
    '
    Me.FocusItemsToolStripMenuItem.Name = "FocusItemsToolStripMenuItem"
    Me.FocusItemsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
    Me.FocusItemsToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
    Me.FocusItemsToolStripMenuItem.Text = "Focus Items"
    Me.FocusItemsToolStripMenuItem.Visible = False
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.AutoSize = True
    Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.pnlLines, 0, 0)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 91)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 173.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(966, 392)
    Me.TableLayoutPanel1.TabIndex = 15
    Me.TableLayoutPanel1.TabStop = True
    '
    'Panel4
    '
    Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
    Me.Panel4.Controls.Add(Me.GroupBox1)
    Me.Panel4.Controls.Add(Me.cmdConfig)
    Me.Panel4.Controls.Add(Me.txtCancelled)
    Me.Panel4.Controls.Add(Me.lblInvStatusED)
    Me.Panel4.Controls.Add(Me.cmdDelete)
    Me.Panel4.Controls.Add(Me.cmdPrint)
    Me.Panel4.Controls.Add(Me.cmdCancel)
    Me.Panel4.Controls.Add(Me.cmdSave)
    Me.Panel4.Controls.Add(Me.lblRoundedOff)
    Me.Panel4.Controls.Add(Me.txtRoundedOff)
    Me.Panel4.Controls.Add(Me.lblGTotal)
    Me.Panel4.Controls.Add(Me.lblTaxTotal)
    Me.Panel4.Controls.Add(Me.lblSubTotal)
    Me.Panel4.Controls.Add(Me.txtGtotal)
    Me.Panel4.Controls.Add(Me.txtTaxAmount)
    Me.Panel4.Controls.Add(Me.txtSubTotal)
    Me.Panel4.Controls.Add(Me.lblRemark)
    Me.Panel4.Controls.Add(Me.txtRemark)
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel4.Location = New System.Drawing.Point(3, 222)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(960, 167)
    Me.Panel4.TabIndex = 2
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.txtReceiptAmount)
    Me.GroupBox1.Controls.Add(Me.txtReceiptAccount)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(10, 11)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(300, 72)
    Me.GroupBox1.TabIndex = 2
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Advance"
    '
    'Label2
    '
    Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.Location = New System.Drawing.Point(6, 51)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(49, 13)
    Me.Label2.TabIndex = 2513
    Me.Label2.Text = "Amount"
    '
    'txtReceiptAmount
    '
    Me.txtReceiptAmount.AllowNegetive = True
    Me.txtReceiptAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtReceiptAmount.AutoCap = False
    Me.txtReceiptAmount.AutoTab = True
    Me.txtReceiptAmount.BackColor = System.Drawing.Color.White
    Me.txtReceiptAmount.CurrencySymbol = True
    Me.txtReceiptAmount.DecimalPlaces = 2
    Me.txtReceiptAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtReceiptAmount.Location = New System.Drawing.Point(166, 48)
    Me.txtReceiptAmount.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.txtReceiptAmount.MyLabel = Me.Label2
    Me.txtReceiptAmount.Name = "txtReceiptAmount"
    Me.txtReceiptAmount.Size = New System.Drawing.Size(128, 20)
    Me.txtReceiptAmount.TabIndex = 1
    Me.txtReceiptAmount.Text = "₹ 0.00"
    Me.txtReceiptAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtReceiptAmount.Value = New Decimal(New Integer() {0, 0, 0, 0})
    '
    'txtReceiptAccount
    '
    Me.txtReceiptAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.txtReceiptAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.txtReceiptAccount.DefaultValue = CType(0, Long)
    Me.txtReceiptAccount.EndOFListRequired = False
    Me.txtReceiptAccount.FormattingEnabled = True
    Me.txtReceiptAccount.Items.AddRange(New Object() {"Items and Services", "Items Only", "Services Only"})
    Me.txtReceiptAccount.Location = New System.Drawing.Point(114, 21)
    Me.txtReceiptAccount.MyLabel = Me.Label1
    Me.txtReceiptAccount.Name = "txtReceiptAccount"
    Me.txtReceiptAccount.Size = New System.Drawing.Size(180, 21)
    Me.txtReceiptAccount.TabIndex = 0
    '
    'lblInvStatusED
    '
    Me.lblInvStatusED.AutoSize = True
    Me.lblInvStatusED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblInvStatusED.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblInvStatusED.Location = New System.Drawing.Point(16, 94)
    Me.lblInvStatusED.Name = "lblInvStatusED"
    Me.lblInvStatusED.Size = New System.Drawing.Size(89, 13)
    Me.lblInvStatusED.TabIndex = 2511
    Me.lblInvStatusED.Text = "Invoice Status"
    Me.lblInvStatusED.Visible = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(6, 26)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(102, 13)
    Me.Label1.TabIndex = 10
    Me.Label1.Text = "Receipt Account"
    '
    'cmdConfig
    '
    Me.cmdConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdConfig.BackColor = System.Drawing.Color.White
    Me.cmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdConfig.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.cmdConfig.Image = My.Resources.icons.Config_16
    Me.cmdConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdConfig.Location = New System.Drawing.Point(784, 130)
    Me.cmdConfig.Name = "cmdConfig"
    Me.cmdConfig.Size = New System.Drawing.Size(80, 29)
    Me.cmdConfig.TabIndex = 2512
    Me.cmdConfig.TabStop = False
    Me.cmdConfig.Text = "&Config"
    Me.cmdConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdConfig.UseVisualStyleBackColor = True
    '
    'txtCancelled
    '
    Me.txtCancelled.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.txtCancelled.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.txtCancelled.DefaultValue = CType(0, Long)
    Me.txtCancelled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.txtCancelled.EndOFListRequired = False
    Me.txtCancelled.FormattingEnabled = True
    Me.txtCancelled.Items.AddRange(New Object() {"Items and Services", "Items Only", "Services Only"})
    Me.txtCancelled.Location = New System.Drawing.Point(124, 105)
    Me.txtCancelled.MyLabel = Me.lblInvStatusED
    Me.txtCancelled.Name = "txtCancelled"
    Me.txtCancelled.Size = New System.Drawing.Size(145, 21)
    Me.txtCancelled.TabIndex = 2510
    Me.txtCancelled.TabStop = False
    Me.txtCancelled.Visible = False
    '
    'cmdDelete
    '
    Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdDelete.BackColor = System.Drawing.Color.White
    Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDelete.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
    Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdDelete.Location = New System.Drawing.Point(697, 130)
    Me.cmdDelete.Name = "cmdDelete"
    Me.cmdDelete.Size = New System.Drawing.Size(80, 29)
    Me.cmdDelete.TabIndex = 30
    Me.cmdDelete.TabStop = False
    Me.cmdDelete.Text = "&Delete"
    Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdDelete.UseVisualStyleBackColor = True
    '
    'cmdPrint
    '
    Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdPrint.BackColor = System.Drawing.Color.White
    Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPrint.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
    Me.cmdPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdPrint.Location = New System.Drawing.Point(610, 130)
    Me.cmdPrint.Name = "cmdPrint"
    Me.cmdPrint.Size = New System.Drawing.Size(80, 29)
    Me.cmdPrint.TabIndex = 5
    Me.cmdPrint.Text = "&Print"
    Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdPrint.UseVisualStyleBackColor = True
    '
    'cmdCancel
    '
    Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancel.BackColor = System.Drawing.Color.White
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
    Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdCancel.Location = New System.Drawing.Point(871, 130)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(80, 29)
    Me.cmdCancel.TabIndex = 26
    Me.cmdCancel.TabStop = False
    Me.cmdCancel.Text = "Cancel"
    Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'cmdSave
    '
    Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdSave.BackColor = System.Drawing.Color.White
    Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSave.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
    Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdSave.Location = New System.Drawing.Point(523, 130)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.Size = New System.Drawing.Size(80, 29)
    Me.cmdSave.TabIndex = 4
    Me.cmdSave.Text = "&Save"
    Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdSave.UseVisualStyleBackColor = True
    '
    'lblRoundedOff
    '
    Me.lblRoundedOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblRoundedOff.AutoSize = True
    Me.lblRoundedOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRoundedOff.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblRoundedOff.Location = New System.Drawing.Point(676, 63)
    Me.lblRoundedOff.Name = "lblRoundedOff"
    Me.lblRoundedOff.Size = New System.Drawing.Size(79, 13)
    Me.lblRoundedOff.TabIndex = 24
    Me.lblRoundedOff.Text = "Rounded Off"
    '
    'txtRoundedOff
    '
    Me.txtRoundedOff.AllowNegetive = True
    Me.txtRoundedOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtRoundedOff.AutoCap = False
    Me.txtRoundedOff.AutoTab = True
    Me.txtRoundedOff.BackColor = System.Drawing.Color.White
    Me.txtRoundedOff.CurrencySymbol = True
    Me.txtRoundedOff.DecimalPlaces = 2
    Me.txtRoundedOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRoundedOff.Location = New System.Drawing.Point(823, 60)
    Me.txtRoundedOff.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.txtRoundedOff.MyLabel = Me.lblRoundedOff
    Me.txtRoundedOff.Name = "txtRoundedOff"
    Me.txtRoundedOff.Size = New System.Drawing.Size(128, 20)
    Me.txtRoundedOff.TabIndex = 1
    Me.txtRoundedOff.Text = "₹ 0.00"
    Me.txtRoundedOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtRoundedOff.Value = New Decimal(New Integer() {0, 0, 0, 0})
    '
    'lblGTotal
    '
    Me.lblGTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblGTotal.AutoSize = True
    Me.lblGTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblGTotal.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblGTotal.Location = New System.Drawing.Point(678, 89)
    Me.lblGTotal.Name = "lblGTotal"
    Me.lblGTotal.Size = New System.Drawing.Size(49, 13)
    Me.lblGTotal.TabIndex = 22
    Me.lblGTotal.Text = "G Total"
    '
    'lblTaxTotal
    '
    Me.lblTaxTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblTaxTotal.AutoSize = True
    Me.lblTaxTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTaxTotal.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblTaxTotal.Location = New System.Drawing.Point(676, 37)
    Me.lblTaxTotal.Name = "lblTaxTotal"
    Me.lblTaxTotal.Size = New System.Drawing.Size(28, 13)
    Me.lblTaxTotal.TabIndex = 20
    Me.lblTaxTotal.Text = "Tax"
    '
    'lblSubTotal
    '
    Me.lblSubTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblSubTotal.AutoSize = True
    Me.lblSubTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSubTotal.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblSubTotal.Location = New System.Drawing.Point(676, 11)
    Me.lblSubTotal.Name = "lblSubTotal"
    Me.lblSubTotal.Size = New System.Drawing.Size(62, 13)
    Me.lblSubTotal.TabIndex = 19
    Me.lblSubTotal.Text = "Sub Total"
    '
    'txtGtotal
    '
    Me.txtGtotal.AllowNegetive = False
    Me.txtGtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtGtotal.AutoCap = False
    Me.txtGtotal.AutoTab = True
    Me.txtGtotal.BackColor = System.Drawing.Color.White
    Me.txtGtotal.CurrencySymbol = True
    Me.txtGtotal.DecimalPlaces = 2
    Me.txtGtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtGtotal.Location = New System.Drawing.Point(825, 86)
    Me.txtGtotal.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.txtGtotal.MyLabel = Nothing
    Me.txtGtotal.Name = "txtGtotal"
    Me.txtGtotal.ReadOnly = True
    Me.txtGtotal.Size = New System.Drawing.Size(128, 20)
    Me.txtGtotal.TabIndex = 18
    Me.txtGtotal.TabStop = False
    Me.txtGtotal.Text = "₹ 0.00"
    Me.txtGtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtGtotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
    '
    'txtTaxAmount
    '
    Me.txtTaxAmount.AllowNegetive = False
    Me.txtTaxAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtTaxAmount.AutoCap = False
    Me.txtTaxAmount.AutoTab = True
    Me.txtTaxAmount.BackColor = System.Drawing.Color.White
    Me.txtTaxAmount.CurrencySymbol = True
    Me.txtTaxAmount.DecimalPlaces = 2
    Me.txtTaxAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtTaxAmount.Location = New System.Drawing.Point(823, 34)
    Me.txtTaxAmount.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.txtTaxAmount.MyLabel = Nothing
    Me.txtTaxAmount.Name = "txtTaxAmount"
    Me.txtTaxAmount.ReadOnly = True
    Me.txtTaxAmount.Size = New System.Drawing.Size(128, 20)
    Me.txtTaxAmount.TabIndex = 15
    Me.txtTaxAmount.TabStop = False
    Me.txtTaxAmount.Text = "₹ 0.00"
    Me.txtTaxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtTaxAmount.Value = New Decimal(New Integer() {0, 0, 0, 0})
    '
    'txtSubTotal
    '
    Me.txtSubTotal.AllowNegetive = False
    Me.txtSubTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSubTotal.AutoCap = False
    Me.txtSubTotal.AutoTab = True
    Me.txtSubTotal.BackColor = System.Drawing.Color.White
    Me.txtSubTotal.CurrencySymbol = True
    Me.txtSubTotal.DecimalPlaces = 2
    Me.txtSubTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSubTotal.Location = New System.Drawing.Point(823, 8)
    Me.txtSubTotal.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.txtSubTotal.MyLabel = Nothing
    Me.txtSubTotal.Name = "txtSubTotal"
    Me.txtSubTotal.ReadOnly = True
    Me.txtSubTotal.Size = New System.Drawing.Size(128, 20)
    Me.txtSubTotal.TabIndex = 14
    Me.txtSubTotal.TabStop = False
    Me.txtSubTotal.Text = "₹ 0.00"
    Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtSubTotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
    '
    'lblRemark
    '
    Me.lblRemark.AutoSize = True
    Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRemark.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblRemark.Location = New System.Drawing.Point(319, 11)
    Me.lblRemark.Name = "lblRemark"
    Me.lblRemark.Size = New System.Drawing.Size(50, 13)
    Me.lblRemark.TabIndex = 9
    Me.lblRemark.Text = "Remark"
    '
    'txtRemark
    '
    Me.txtRemark.AutoCap = False
    Me.txtRemark.AutoTab = True
    Me.txtRemark.BackColor = System.Drawing.Color.White
    Me.txtRemark.Location = New System.Drawing.Point(319, 30)
    Me.txtRemark.Multiline = True
    Me.txtRemark.MyLabel = Me.lblRemark
    Me.txtRemark.Name = "txtRemark"
    Me.txtRemark.Size = New System.Drawing.Size(246, 49)
    Me.txtRemark.TabIndex = 3
    '
    'pnlLines
    '
    Me.pnlLines.Controls.Add(Me.tbMain)
    Me.pnlLines.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlLines.Location = New System.Drawing.Point(3, 3)
    Me.pnlLines.Name = "pnlLines"
    Me.pnlLines.Size = New System.Drawing.Size(960, 213)
    Me.pnlLines.TabIndex = 1
    '
    'tbMain
    '
    Me.tbMain.Controls.Add(Me.TabPage1)
    Me.tbMain.Controls.Add(Me.TabPage2)
    Me.tbMain.Controls.Add(Me.TabPage3)
    Me.tbMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbMain.Location = New System.Drawing.Point(0, 0)
    Me.tbMain.Name = "tbMain"
    Me.tbMain.SelectedIndex = 0
    Me.tbMain.Size = New System.Drawing.Size(960, 213)
    Me.tbMain.TabIndex = 1
    Me.tbMain.TabStop = False
    '
    'TabPage1
    '
    Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
    Me.TabPage1.Controls.Add(Me.dgItems)
    Me.TabPage1.Controls.Add(Me.Panel1)
    Me.TabPage1.Location = New System.Drawing.Point(4, 22)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage1.Size = New System.Drawing.Size(952, 187)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "Item & Services"
    '
    'dgItems
    '
    Me.dgItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.dgItems.DataSource = Nothing
    Me.dgItems.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dgItems.GridBackColor = System.Drawing.Color.White
    Me.dgItems.Location = New System.Drawing.Point(3, 3)
    Me.dgItems.Name = "dgItems"
    Me.dgItems.Size = New System.Drawing.Size(946, 146)
    Me.dgItems.SummaaryBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.dgItems.SummaryFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dgItems.SummaryForeColor = System.Drawing.Color.Black
    Me.dgItems.SumRowHeader = "SUM"
    Me.dgItems.TabIndex = 1
    Me.dgItems.TabStop = False
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.cmdCopy)
    Me.Panel1.Controls.Add(Me.GbButton1)
    Me.Panel1.Controls.Add(Me.GbButton6)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(3, 149)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(946, 35)
    Me.Panel1.TabIndex = 2
    '
    'cmdCopy
    '
    Me.cmdCopy.BackColor = System.Drawing.Color.White
    Me.cmdCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdCopy.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.cmdCopy.Image = My.Resources.icons.Update16
    Me.cmdCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdCopy.Location = New System.Drawing.Point(185, 4)
    Me.cmdCopy.Name = "cmdCopy"
    Me.cmdCopy.Size = New System.Drawing.Size(132, 28)
    Me.cmdCopy.TabIndex = 2513
    Me.cmdCopy.TabStop = False
    Me.cmdCopy.Text = "C&opy Selected"
    Me.cmdCopy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdCopy.UseVisualStyleBackColor = True
    '
    'GbButton1
    '
    Me.GbButton1.BackColor = System.Drawing.Color.White
    Me.GbButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GbButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GbButton1.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.GbButton1.Image = CType(resources.GetObject("GbButton1.Image"), System.Drawing.Image)
    Me.GbButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.GbButton1.Location = New System.Drawing.Point(5, 4)
    Me.GbButton1.Name = "GbButton1"
    Me.GbButton1.Size = New System.Drawing.Size(84, 28)
    Me.GbButton1.TabIndex = 0
    Me.GbButton1.Text = "Add"
    Me.GbButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.GbButton1.UseVisualStyleBackColor = True
    '
    'GbButton6
    '
    Me.GbButton6.BackColor = System.Drawing.Color.White
    Me.GbButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GbButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GbButton6.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.GbButton6.Image = CType(resources.GetObject("GbButton6.Image"), System.Drawing.Image)
    Me.GbButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.GbButton6.Location = New System.Drawing.Point(95, 4)
    Me.GbButton6.Name = "GbButton6"
    Me.GbButton6.Size = New System.Drawing.Size(84, 28)
    Me.GbButton6.TabIndex = 29
    Me.GbButton6.TabStop = False
    Me.GbButton6.Text = "Remove"
    Me.GbButton6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.GbButton6.UseVisualStyleBackColor = True
    '
    'TabPage2
    '
    Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
    Me.TabPage2.Controls.Add(Me.pnlTaxNSalesDetails)
    Me.TabPage2.Location = New System.Drawing.Point(4, 22)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage2.Size = New System.Drawing.Size(952, 187)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "Tax & Sales Details"
    '
    'pnlTaxNSalesDetails
    '
    Me.pnlTaxNSalesDetails.ColumnCount = 2
    Me.pnlTaxNSalesDetails.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.pnlTaxNSalesDetails.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.pnlTaxNSalesDetails.Controls.Add(Me.dgTax, 0, 0)
    Me.pnlTaxNSalesDetails.Controls.Add(Me.dgSales, 1, 0)
    Me.pnlTaxNSalesDetails.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlTaxNSalesDetails.Location = New System.Drawing.Point(3, 3)
    Me.pnlTaxNSalesDetails.Name = "pnlTaxNSalesDetails"
    Me.pnlTaxNSalesDetails.RowCount = 1
    Me.pnlTaxNSalesDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.pnlTaxNSalesDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.pnlTaxNSalesDetails.Size = New System.Drawing.Size(946, 181)
    Me.pnlTaxNSalesDetails.TabIndex = 0
    '
    'dgTax
    '
    Me.dgTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.dgTax.DataSource = Nothing
    Me.dgTax.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dgTax.GridBackColor = System.Drawing.Color.White
    Me.dgTax.Location = New System.Drawing.Point(3, 3)
    Me.dgTax.Name = "dgTax"
    Me.dgTax.Size = New System.Drawing.Size(467, 175)
    Me.dgTax.SummaaryBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.dgTax.SummaryFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dgTax.SummaryForeColor = System.Drawing.Color.Black
    Me.dgTax.SumRowHeader = "SUM"
    Me.dgTax.TabIndex = 2
    Me.dgTax.TabStop = False
    '
    'dgSales
    '
    Me.dgSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.dgSales.DataSource = Nothing
    Me.dgSales.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dgSales.GridBackColor = System.Drawing.Color.White
    Me.dgSales.Location = New System.Drawing.Point(476, 3)
    Me.dgSales.Name = "dgSales"
    Me.dgSales.Size = New System.Drawing.Size(467, 175)
    Me.dgSales.SummaaryBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.dgSales.SummaryFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dgSales.SummaryForeColor = System.Drawing.Color.Black
    Me.dgSales.SumRowHeader = "SUM"
    Me.dgSales.TabIndex = 3
    Me.dgSales.TabStop = False
    '
    'TabPage3
    '
    Me.TabPage3.Controls.Add(Me.dgJobStatus)
    Me.TabPage3.Location = New System.Drawing.Point(4, 22)
    Me.TabPage3.Name = "TabPage3"
    Me.TabPage3.Size = New System.Drawing.Size(952, 187)
    Me.TabPage3.TabIndex = 2
    Me.TabPage3.Text = "Job Status"
    Me.TabPage3.UseVisualStyleBackColor = True
    '
    'dgJobStatus
    '
    Me.dgJobStatus.DataSource = Nothing
    Me.dgJobStatus.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgJobStatus.GridBackColor = System.Drawing.Color.White
    Me.dgJobStatus.Location = New System.Drawing.Point(0, 0)
    Me.dgJobStatus.Name = "dgJobStatus"
    Me.dgJobStatus.Size = New System.Drawing.Size(952, 187)
    Me.dgJobStatus.SummaaryBackColor = System.Drawing.Color.LightSkyBlue
    Me.dgJobStatus.SummaryFont = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Bold)
    Me.dgJobStatus.SummaryForeColor = System.Drawing.Color.Black
    Me.dgJobStatus.SumRowHeader = "SUM"
    Me.dgJobStatus.TabIndex = 0
    '
    'MyToolHelp
    '
    Me.MyToolHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
    '
    'frmInvoice
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
    Me.CancelButton = Me.cmdCancel
    Me.ClientSize = New System.Drawing.Size(966, 483)
    Me.ContextMenuStrip = Me.mnuQuickTask
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Controls.Add(Me.pnlMeta)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmInvoice"
    Me.Text = "New Invoice"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.pnlMeta.ResumeLayout(False)
    Me.pnlMeta.PerformLayout()
    Me.mnuQuickTask.ResumeLayout(False)
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.Panel4.ResumeLayout(False)
    Me.Panel4.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.pnlLines.ResumeLayout(False)
    Me.tbMain.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.TabPage2.ResumeLayout(False)
    Me.pnlTaxNSalesDetails.ResumeLayout(False)
    Me.TabPage3.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents pnlMeta As System.Windows.Forms.Panel
  Friend WithEvents txtInvNum As gbControls.gbTextBox
  Friend WithEvents lblInvNumber As System.Windows.Forms.Label
  Friend WithEvents lblDate As System.Windows.Forms.Label
  Friend WithEvents txtDate As gbControls.gbDateTimePicker
  Friend WithEvents lblCustomer As System.Windows.Forms.Label
  Friend WithEvents txtAddress As gbControls.gbTextBox
  Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents lblMobile As System.Windows.Forms.Label
  Friend WithEvents lblAddress As System.Windows.Forms.Label
  Friend WithEvents lblDelDate As System.Windows.Forms.Label
  Friend WithEvents lblTrialDate As System.Windows.Forms.Label
  Friend WithEvents txtCustomer As gbControls.gbDgvCombo
  Friend WithEvents txtMobile As gbControls.gbTextBox
  Friend WithEvents txtTrialDate As gbControls.gbDateTimePicker
  Friend WithEvents lnkAddNewCustomer As System.Windows.Forms.LinkLabel
  Friend WithEvents lnkEditCustomer As System.Windows.Forms.LinkLabel
  Friend WithEvents txtPreority As gbControls.gbComboBox
  Friend WithEvents lblPriority As System.Windows.Forms.Label
  Friend WithEvents bgWkrPost As System.ComponentModel.BackgroundWorker
  Friend WithEvents txtDelDate As gbControls.gbDateTimePicker
  Friend WithEvents mnuQuickTask As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents NewCustomnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents EditCustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FocusItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents cmdConfig As gbControls.gbButton
  Friend WithEvents txtCancelled As gbControls.gbComboBox
  Friend WithEvents lblInvStatusED As System.Windows.Forms.Label
  Friend WithEvents cmdDelete As gbControls.gbButton
  Friend WithEvents GbButton6 As gbControls.gbButton
  Friend WithEvents cmdPrint As gbControls.gbButton
  Friend WithEvents cmdCancel As gbControls.gbButton
  Friend WithEvents cmdSave As gbControls.gbButton
  Public WithEvents lblRoundedOff As System.Windows.Forms.Label
  Friend WithEvents txtRoundedOff As gbControls.gbNumBox
  Friend WithEvents lblGTotal As System.Windows.Forms.Label
  Friend WithEvents lblTaxTotal As System.Windows.Forms.Label
  Friend WithEvents lblSubTotal As System.Windows.Forms.Label
  Friend WithEvents txtGtotal As gbControls.gbNumBox
  Friend WithEvents txtTaxAmount As gbControls.gbNumBox
  Friend WithEvents txtSubTotal As gbControls.gbNumBox
  Friend WithEvents GbButton1 As gbControls.gbButton
  Friend WithEvents lblRemark As System.Windows.Forms.Label
  Friend WithEvents txtRemark As gbControls.gbTextBox
  Friend WithEvents pnlLines As System.Windows.Forms.Panel
  Friend WithEvents tbMain As System.Windows.Forms.TabControl
  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents dgItems As gbControls.gbDataGrid
  Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
  Friend WithEvents pnlTaxNSalesDetails As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents dgTax As gbControls.gbDataGrid
  Friend WithEvents dgSales As gbControls.gbDataGrid
  Friend WithEvents MyToolHelp As System.Windows.Forms.ToolTip
  Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
  Friend WithEvents dgJobStatus As gbControls.gbDataGrid
  Friend WithEvents lblReportCaption As System.Windows.Forms.Label
  Friend WithEvents cmdCopy As gbControls.gbButton
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Public WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtReceiptAmount As gbControls.gbNumBox
  Friend WithEvents txtReceiptAccount As gbControls.gbComboBox
  Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
