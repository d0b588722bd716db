<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmItemSelect))
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lbltaxRate = New System.Windows.Forms.Label()
        Me.lblQnt = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.lblTax = New System.Windows.Forms.Label()
        Me.lblTaxAmount = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTaxName = New QUATATIX.gbComboBox(Me.components)
        Me.txtDisc = New QUATATIX.gbNumBox(Me.components)
        Me.txtItem = New QUATATIX.gbDgvCombo(Me.components)
        Me.txtTotal = New QUATATIX.gbNumBox(Me.components)
        Me.txtTaxAmount = New QUATATIX.gbNumBox(Me.components)
        Me.txtUnitName = New QUATATIX.gbTextBox(Me.components)
        Me.txtTaxRate = New QUATATIX.gbNumBox(Me.components)
        Me.txtPrice = New QUATATIX.gbNumBox(Me.components)
        Me.txtQnt = New QUATATIX.gbNumBox(Me.components)
        Me.tbDetails = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lnkClearForm = New System.Windows.Forms.LinkLabel()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.lblForm = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.dgRecords = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GbButton3 = New QUATATIX.gbButton(Me.components)
        Me.cmdAddAttach = New QUATATIX.gbButton(Me.components)
        Me.dgAttachments = New System.Windows.Forms.DataGridView()
        Me.remark = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.print_in_report = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.path = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblCustomer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUpdate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblItmRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New QUATATIX.gbTextBox(Me.components)
        Me.GbButton1 = New QUATATIX.gbButton(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlServices = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel1.SuspendLayout()
        Me.tbDetails.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.pnlServices.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.Location = New System.Drawing.Point(10, 10)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(31, 13)
        Me.lblItem.TabIndex = 3
        Me.lblItem.Text = "Item"
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.Location = New System.Drawing.Point(72, 59)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(36, 13)
        Me.lblPrice.TabIndex = 7
        Me.lblPrice.Text = "Price"
        '
        'lbltaxRate
        '
        Me.lbltaxRate.AutoSize = True
        Me.lbltaxRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltaxRate.Location = New System.Drawing.Point(461, 59)
        Me.lbltaxRate.Name = "lbltaxRate"
        Me.lbltaxRate.Size = New System.Drawing.Size(41, 13)
        Me.lbltaxRate.TabIndex = 9
        Me.lbltaxRate.Text = "Tax %"
        '
        'lblQnt
        '
        Me.lblQnt.AutoSize = True
        Me.lblQnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQnt.Location = New System.Drawing.Point(10, 59)
        Me.lblQnt.Name = "lblQnt"
        Me.lblQnt.Size = New System.Drawing.Size(27, 13)
        Me.lblQnt.TabIndex = 10
        Me.lblQnt.Text = "Qnt"
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.Location = New System.Drawing.Point(157, 59)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(30, 13)
        Me.lblUnit.TabIndex = 5
        Me.lblUnit.Text = "Unit"
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax.Location = New System.Drawing.Point(314, 59)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(28, 13)
        Me.lblTax.TabIndex = 12
        Me.lblTax.Text = "Tax"
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.AutoSize = True
        Me.lblTaxAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxAmount.Location = New System.Drawing.Point(508, 59)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(28, 13)
        Me.lblTaxAmount.TabIndex = 15
        Me.lblTaxAmount.Text = "Tax"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(575, 59)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(36, 13)
        Me.lblTotal.TabIndex = 17
        Me.lblTotal.Text = "Total"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(250, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Dis %"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.txtTaxName)
        Me.Panel1.Controls.Add(Me.txtDisc)
        Me.Panel1.Controls.Add(Me.txtItem)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblItem)
        Me.Panel1.Controls.Add(Me.lblUnit)
        Me.Panel1.Controls.Add(Me.txtTotal)
        Me.Panel1.Controls.Add(Me.lblPrice)
        Me.Panel1.Controls.Add(Me.txtTaxAmount)
        Me.Panel1.Controls.Add(Me.lbltaxRate)
        Me.Panel1.Controls.Add(Me.lblQnt)
        Me.Panel1.Controls.Add(Me.txtUnitName)
        Me.Panel1.Controls.Add(Me.lblTax)
        Me.Panel1.Controls.Add(Me.txtTaxRate)
        Me.Panel1.Controls.Add(Me.lblTaxAmount)
        Me.Panel1.Controls.Add(Me.txtPrice)
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Controls.Add(Me.txtQnt)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(693, 108)
        Me.Panel1.TabIndex = 0
        Me.Panel1.TabStop = True
        '
        'txtTaxName
        '
        Me.txtTaxName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTaxName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtTaxName.DefaultValue = 0
        Me.txtTaxName.EndOFListRequired = False
        Me.txtTaxName.FormattingEnabled = True
        Me.txtTaxName.Location = New System.Drawing.Point(317, 78)
        Me.txtTaxName.MyLabel = Nothing
        Me.txtTaxName.Name = "txtTaxName"
        Me.txtTaxName.Size = New System.Drawing.Size(138, 21)
        Me.txtTaxName.TabIndex = 4
        '
        'txtDisc
        '
        Me.txtDisc.AllowNegetive = False
        Me.txtDisc.AutoCap = False
        Me.txtDisc.AutoTab = True
        Me.txtDisc.BackColor = System.Drawing.Color.White
        Me.txtDisc.CurrencySymbol = False
        Me.txtDisc.DecimalPlaces = 2
        Me.txtDisc.Location = New System.Drawing.Point(253, 78)
        Me.txtDisc.Maximum = New Decimal(New Integer() {1316134912, 2328, 0, 0})
        Me.txtDisc.MyLabel = Me.Label1
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(58, 20)
        Me.txtDisc.TabIndex = 3
        Me.txtDisc.Text = "0.00"
        Me.txtDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDisc.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtItem
        '
        Me.txtItem.AutoCap = False
        Me.txtItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtItem.AutoTab = True
        Me.txtItem.BackColor = System.Drawing.Color.White
        Me.txtItem.DataSource = Nothing
        Me.txtItem.DisplayMember = Nothing
        Me.txtItem.DropDownColor = System.Drawing.Color.LavenderBlush
        Me.txtItem.EndOFListRequired = True
        Me.txtItem.Location = New System.Drawing.Point(10, 26)
        Me.txtItem.MyLabel = Me.lblItem
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Records = Nothing
        Me.txtItem.SelectedItem = Nothing
        Me.txtItem.Size = New System.Drawing.Size(298, 20)
        Me.txtItem.TabIndex = 0
        Me.txtItem.Value = Nothing
        Me.txtItem.ValueMember = Nothing
        '
        'txtTotal
        '
        Me.txtTotal.AllowNegetive = False
        Me.txtTotal.AutoCap = False
        Me.txtTotal.AutoTab = True
        Me.txtTotal.BackColor = System.Drawing.Color.White
        Me.txtTotal.CurrencySymbol = True
        Me.txtTotal.DecimalPlaces = 2
        Me.txtTotal.Location = New System.Drawing.Point(578, 78)
        Me.txtTotal.Maximum = New Decimal(New Integer() {1316134912, 2328, 0, 0})
        Me.txtTotal.MyLabel = Me.lblTotal
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(109, 20)
        Me.txtTotal.TabIndex = 4
        Me.txtTotal.TabStop = False
        Me.txtTotal.Tag = "0"
        Me.txtTotal.Text = "₹ 0.00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.AllowNegetive = False
        Me.txtTaxAmount.AutoCap = False
        Me.txtTaxAmount.AutoTab = True
        Me.txtTaxAmount.BackColor = System.Drawing.Color.White
        Me.txtTaxAmount.CurrencySymbol = True
        Me.txtTaxAmount.DecimalPlaces = 2
        Me.txtTaxAmount.Location = New System.Drawing.Point(508, 78)
        Me.txtTaxAmount.Maximum = New Decimal(New Integer() {1316134912, 2328, 0, 0})
        Me.txtTaxAmount.MyLabel = Me.lblTaxAmount
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.Size = New System.Drawing.Size(67, 20)
        Me.txtTaxAmount.TabIndex = 22
        Me.txtTaxAmount.TabStop = False
        Me.txtTaxAmount.Text = "₹ 0.00"
        Me.txtTaxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxAmount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtUnitName
        '
        Me.txtUnitName.AutoCap = False
        Me.txtUnitName.AutoTab = True
        Me.txtUnitName.BackColor = System.Drawing.Color.White
        Me.txtUnitName.Location = New System.Drawing.Point(160, 78)
        Me.txtUnitName.MyLabel = Me.lblUnit
        Me.txtUnitName.Name = "txtUnitName"
        Me.txtUnitName.ReadOnly = True
        Me.txtUnitName.Size = New System.Drawing.Size(87, 20)
        Me.txtUnitName.TabIndex = 10
        Me.txtUnitName.TabStop = False
        '
        'txtTaxRate
        '
        Me.txtTaxRate.AllowNegetive = False
        Me.txtTaxRate.AutoCap = False
        Me.txtTaxRate.AutoTab = True
        Me.txtTaxRate.BackColor = System.Drawing.Color.White
        Me.txtTaxRate.CurrencySymbol = False
        Me.txtTaxRate.DecimalPlaces = 2
        Me.txtTaxRate.Location = New System.Drawing.Point(461, 78)
        Me.txtTaxRate.Maximum = New Decimal(New Integer() {1316134912, 2328, 0, 0})
        Me.txtTaxRate.MyLabel = Me.lbltaxRate
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.ReadOnly = True
        Me.txtTaxRate.Size = New System.Drawing.Size(41, 20)
        Me.txtTaxRate.TabIndex = 21
        Me.txtTaxRate.TabStop = False
        Me.txtTaxRate.Text = "0.00"
        Me.txtTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxRate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtPrice
        '
        Me.txtPrice.AllowNegetive = False
        Me.txtPrice.AutoCap = False
        Me.txtPrice.AutoTab = True
        Me.txtPrice.BackColor = System.Drawing.Color.White
        Me.txtPrice.CurrencySymbol = True
        Me.txtPrice.DecimalPlaces = 2
        Me.txtPrice.Location = New System.Drawing.Point(75, 78)
        Me.txtPrice.Maximum = New Decimal(New Integer() {1316134912, 2328, 0, 0})
        Me.txtPrice.MyLabel = Me.lblPrice
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(79, 20)
        Me.txtPrice.TabIndex = 2
        Me.txtPrice.Text = "₹ 0.00"
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrice.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtQnt
        '
        Me.txtQnt.AllowNegetive = False
        Me.txtQnt.AutoCap = False
        Me.txtQnt.AutoTab = True
        Me.txtQnt.BackColor = System.Drawing.Color.White
        Me.txtQnt.CurrencySymbol = False
        Me.txtQnt.DecimalPlaces = 2
        Me.txtQnt.Location = New System.Drawing.Point(13, 78)
        Me.txtQnt.Maximum = New Decimal(New Integer() {1316134912, 2328, 0, 0})
        Me.txtQnt.MyLabel = Me.lblQnt
        Me.txtQnt.Name = "txtQnt"
        Me.txtQnt.Size = New System.Drawing.Size(56, 20)
        Me.txtQnt.TabIndex = 1
        Me.txtQnt.Text = "0.00"
        Me.txtQnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQnt.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'tbDetails
        '
        Me.tbDetails.Controls.Add(Me.TabPage1)
        Me.tbDetails.Controls.Add(Me.TabPage2)
        Me.tbDetails.Location = New System.Drawing.Point(0, 0)
        Me.tbDetails.Name = "tbDetails"
        Me.tbDetails.SelectedIndex = 0
        Me.tbDetails.Size = New System.Drawing.Size(693, 323)
        Me.tbDetails.TabIndex = 1
        Me.tbDetails.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lnkClearForm)
        Me.TabPage1.Controls.Add(Me.lblRemark)
        Me.TabPage1.Controls.Add(Me.lblForm)
        Me.TabPage1.Controls.Add(Me.lblHelp)
        Me.TabPage1.Controls.Add(Me.dgRecords)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(685, 297)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Item & Measurment"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lnkClearForm
        '
        Me.lnkClearForm.AutoSize = True
        Me.lnkClearForm.Location = New System.Drawing.Point(622, 276)
        Me.lnkClearForm.Name = "lnkClearForm"
        Me.lnkClearForm.Size = New System.Drawing.Size(57, 13)
        Me.lnkClearForm.TabIndex = 34
        Me.lnkClearForm.TabStop = True
        Me.lnkClearForm.Text = "Clear Form"
        '
        'lblRemark
        '
        Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRemark.Location = New System.Drawing.Point(336, 5)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(346, 24)
        Me.lblRemark.TabIndex = 31
        Me.lblRemark.Text = "Remark"
        Me.lblRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblForm
        '
        Me.lblForm.AutoSize = True
        Me.lblForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblForm.Location = New System.Drawing.Point(11, 10)
        Me.lblForm.Name = "lblForm"
        Me.lblForm.Size = New System.Drawing.Size(43, 16)
        Me.lblForm.TabIndex = 28
        Me.lblForm.Text = "Form"
        Me.lblForm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHelp
        '
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Brown
        Me.lblHelp.Location = New System.Drawing.Point(11, 270)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(474, 24)
        Me.lblHelp.TabIndex = 33
        Me.lblHelp.Text = "Discription"
        '
        'dgRecords
        '
        Me.dgRecords.AllowUserToAddRows = False
        Me.dgRecords.AllowUserToDeleteRows = False
        Me.dgRecords.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgRecords.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgRecords.BackgroundColor = System.Drawing.Color.White
        Me.dgRecords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRecords.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.dgRecords.Location = New System.Drawing.Point(9, 32)
        Me.dgRecords.MultiSelect = False
        Me.dgRecords.Name = "dgRecords"
        Me.dgRecords.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgRecords.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgRecords.Size = New System.Drawing.Size(670, 229)
        Me.dgRecords.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GbButton3)
        Me.TabPage2.Controls.Add(Me.cmdAddAttach)
        Me.TabPage2.Controls.Add(Me.dgAttachments)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(685, 297)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Attachments"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GbButton3
        '
        Me.GbButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbButton3.BackColor = System.Drawing.Color.White
        Me.GbButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GbButton3.Image = CType(resources.GetObject("GbButton3.Image"), System.Drawing.Image)
        Me.GbButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton3.Location = New System.Drawing.Point(613, 255)
        Me.GbButton3.Name = "GbButton3"
        Me.GbButton3.Size = New System.Drawing.Size(66, 30)
        Me.GbButton3.TabIndex = 8
        Me.GbButton3.Text = "&Delete"
        Me.GbButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton3.UseVisualStyleBackColor = True
        '
        'cmdAddAttach
        '
        Me.cmdAddAttach.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddAttach.BackColor = System.Drawing.Color.White
        Me.cmdAddAttach.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddAttach.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddAttach.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdAddAttach.Image = CType(resources.GetObject("cmdAddAttach.Image"), System.Drawing.Image)
        Me.cmdAddAttach.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddAttach.Location = New System.Drawing.Point(542, 256)
        Me.cmdAddAttach.Name = "cmdAddAttach"
        Me.cmdAddAttach.Size = New System.Drawing.Size(66, 30)
        Me.cmdAddAttach.TabIndex = 7
        Me.cmdAddAttach.Text = "&Add"
        Me.cmdAddAttach.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddAttach.UseVisualStyleBackColor = True
        '
        'dgAttachments
        '
        Me.dgAttachments.AllowUserToAddRows = False
        Me.dgAttachments.AllowUserToDeleteRows = False
        Me.dgAttachments.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgAttachments.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgAttachments.BackgroundColor = System.Drawing.Color.White
        Me.dgAttachments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAttachments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.remark, Me.print_in_report, Me.path})
        Me.dgAttachments.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgAttachments.Location = New System.Drawing.Point(9, 6)
        Me.dgAttachments.MultiSelect = False
        Me.dgAttachments.Name = "dgAttachments"
        Me.dgAttachments.ReadOnly = True
        Me.dgAttachments.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgAttachments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAttachments.Size = New System.Drawing.Size(670, 243)
        Me.dgAttachments.TabIndex = 6
        '
        'remark
        '
        Me.remark.DataPropertyName = "remark"
        Me.remark.HeaderText = "Remark"
        Me.remark.Name = "remark"
        Me.remark.ReadOnly = True
        '
        'print_in_report
        '
        Me.print_in_report.DataPropertyName = "print_in_report"
        Me.print_in_report.HeaderText = "Print"
        Me.print_in_report.Name = "print_in_report"
        Me.print_in_report.ReadOnly = True
        '
        'path
        '
        Me.path.DataPropertyName = "path"
        Me.path.HeaderText = "Path"
        Me.path.Name = "path"
        Me.path.ReadOnly = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCustomer, Me.lblUpdate, Me.lblUser})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 491)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(698, 22)
        Me.StatusStrip1.TabIndex = 26
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblCustomer
        '
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(227, 17)
        Me.lblCustomer.Spring = True
        Me.lblCustomer.Text = "Customer"
        '
        'lblUpdate
        '
        Me.lblUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(227, 17)
        Me.lblUpdate.Spring = True
        Me.lblUpdate.Text = "Update"
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(227, 17)
        Me.lblUser.Spring = True
        Me.lblUser.Text = "User"
        '
        'lblItmRemark
        '
        Me.lblItmRemark.AutoSize = True
        Me.lblItmRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItmRemark.Location = New System.Drawing.Point(6, 10)
        Me.lblItmRemark.Name = "lblItmRemark"
        Me.lblItmRemark.Size = New System.Drawing.Size(50, 13)
        Me.lblItmRemark.TabIndex = 27
        Me.lblItmRemark.Text = "Remark"
        '
        'txtRemark
        '
        Me.txtRemark.AutoCap = False
        Me.txtRemark.AutoTab = True
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Location = New System.Drawing.Point(62, 7)
        Me.txtRemark.Multiline = True
        Me.txtRemark.MyLabel = Me.lblItmRemark
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(372, 19)
        Me.txtRemark.TabIndex = 2
        '
        'GbButton1
        '
        Me.GbButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbButton1.BackColor = System.Drawing.Color.White
        Me.GbButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GbButton1.Image = My.Resources.icons.Ok16
        Me.GbButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton1.Location = New System.Drawing.Point(517, 3)
        Me.GbButton1.Name = "GbButton1"
        Me.GbButton1.Size = New System.Drawing.Size(82, 30)
        Me.GbButton1.TabIndex = 3
        Me.GbButton1.Text = "&Ok"
        Me.GbButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton1.UseVisualStyleBackColor = True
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
        Me.cmdCancel.Location = New System.Drawing.Point(605, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(82, 30)
        Me.cmdCancel.TabIndex = 25
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlServices)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(698, 491)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'pnlServices
        '
        Me.pnlServices.Controls.Add(Me.tbDetails)
        Me.pnlServices.Location = New System.Drawing.Point(3, 117)
        Me.pnlServices.Name = "pnlServices"
        Me.pnlServices.Size = New System.Drawing.Size(693, 323)
        Me.pnlServices.TabIndex = 1
        Me.pnlServices.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.lblItmRemark)
        Me.Panel2.Controls.Add(Me.txtRemark)
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Controls.Add(Me.GbButton1)
        Me.Panel2.Location = New System.Drawing.Point(6, 446)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(690, 36)
        Me.Panel2.TabIndex = 2
        '
        'frmItemSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(698, 513)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmItemSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Item/Service"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tbDetails.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.pnlServices.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GbButton1 As gbButton
    Friend WithEvents txtItem As gbDgvCombo
    Friend WithEvents lblItem As Label
    Friend WithEvents lblPrice As Label
    Friend WithEvents lbltaxRate As Label
    Friend WithEvents lblQnt As Label
    Friend WithEvents lblUnit As Label
    Friend WithEvents lblTax As Label
    Friend WithEvents lblTaxAmount As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents txtTotal As gbNumBox
    Friend WithEvents txtTaxAmount As gbNumBox
    Friend WithEvents txtUnitName As gbTextBox
    Friend WithEvents txtTaxRate As gbNumBox
    Friend WithEvents txtPrice As gbNumBox
    Friend WithEvents txtQnt As gbNumBox
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents txtDisc As gbNumBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents tbDetails As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents dgRecords As DataGridView
    Friend WithEvents lblRemark As Label
    Friend WithEvents lblForm As Label
    Friend WithEvents lblHelp As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblCustomer As ToolStripStatusLabel
    Friend WithEvents lblUpdate As ToolStripStatusLabel
    Friend WithEvents lblUser As ToolStripStatusLabel
    Friend WithEvents dgAttachments As DataGridView
    Friend WithEvents cmdAddAttach As gbButton
    Friend WithEvents GbButton3 As gbButton
    Friend WithEvents lblItmRemark As Label
    Friend WithEvents txtRemark As gbTextBox
    Friend WithEvents txtTaxName As gbComboBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents pnlServices As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents remark As DataGridViewTextBoxColumn
    Friend WithEvents print_in_report As DataGridViewTextBoxColumn
    Friend WithEvents path As DataGridViewTextBoxColumn
    Friend WithEvents lnkClearForm As LinkLabel
    Friend WithEvents BindingSource1 As BindingSource
End Class
