<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmItem))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gpService = New System.Windows.Forms.GroupBox()
        Me.txtPrdDuration = New QUATATIX.gbNumBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtprdCapPD = New QUATATIX.gbNumBox(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdRemoveProcess = New QUATATIX.gbButton(Me.components)
        Me.cmdAddProcess = New QUATATIX.gbButton(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgProcess = New System.Windows.Forms.DataGridView()
        Me.txtMsrForm = New QUATATIX.gbComboBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblIsService = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lnkUnits = New System.Windows.Forms.LinkLabel()
        Me.txtPurchaseAcc = New QUATATIX.gbComboBox(Me.components)
        Me.txtSalesAcc = New QUATATIX.gbComboBox(Me.components)
        Me.txtService = New QUATATIX.gbComboBox(Me.components)
        Me.txtPrice = New QUATATIX.gbNumBox(Me.components)
        Me.txtDisc = New QUATATIX.gbNumBox(Me.components)
        Me.txtRemark = New QUATATIX.gbTextBox(Me.components)
        Me.txtUnit = New QUATATIX.gbComboBox(Me.components)
        Me.txtTax = New QUATATIX.gbComboBox(Me.components)
        Me.txtItemName = New QUATATIX.gbTextBox(Me.components)
        Me.lblTaxRate = New System.Windows.Forms.Label()
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdSave = New QUATATIX.gbButton(Me.components)
        Me.cmdConfig = New QUATATIX.gbButton(Me.components)
        Me.cmdDelete = New QUATATIX.gbButton(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCatID = New System.Windows.Forms.Label()
        Me.txtCatID = New QUATATIX.gbComboBox(Me.components)
        Me.lblCode = New System.Windows.Forms.Label()
        Me.txtCode = New QUATATIX.gbTextBox(Me.components)
        Me.lblPreview = New System.Windows.Forms.LinkLabel()
        Me.lnkAddTemplate = New System.Windows.Forms.LinkLabel()
        Me.gpService.SuspendLayout()
        CType(Me.dgProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Item Name"
        '
        'gpService
        '
        Me.gpService.Controls.Add(Me.lnkAddTemplate)
        Me.gpService.Controls.Add(Me.lblPreview)
        Me.gpService.Controls.Add(Me.txtPrdDuration)
        Me.gpService.Controls.Add(Me.Label4)
        Me.gpService.Controls.Add(Me.txtprdCapPD)
        Me.gpService.Controls.Add(Me.Label13)
        Me.gpService.Controls.Add(Me.cmdRemoveProcess)
        Me.gpService.Controls.Add(Me.cmdAddProcess)
        Me.gpService.Controls.Add(Me.Label10)
        Me.gpService.Controls.Add(Me.dgProcess)
        Me.gpService.Controls.Add(Me.txtMsrForm)
        Me.gpService.Controls.Add(Me.Label9)
        Me.gpService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpService.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.gpService.Location = New System.Drawing.Point(405, 12)
        Me.gpService.Name = "gpService"
        Me.gpService.Size = New System.Drawing.Size(382, 380)
        Me.gpService.TabIndex = 1
        Me.gpService.TabStop = False
        Me.gpService.Text = "Process"
        Me.gpService.Visible = False
        '
        'txtPrdDuration
        '
        Me.txtPrdDuration.AllowNegetive = False
        Me.txtPrdDuration.AutoCap = False
        Me.txtPrdDuration.AutoTab = True
        Me.txtPrdDuration.BackColor = System.Drawing.Color.White
        Me.txtPrdDuration.CurrencySymbol = False
        Me.txtPrdDuration.DecimalPlaces = 2
        Me.txtPrdDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrdDuration.Location = New System.Drawing.Point(294, 321)
        Me.txtPrdDuration.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.txtPrdDuration.MyLabel = Me.Label4
        Me.txtPrdDuration.Name = "txtPrdDuration"
        Me.txtPrdDuration.Size = New System.Drawing.Size(82, 20)
        Me.txtPrdDuration.TabIndex = 2
        Me.txtPrdDuration.Text = "0.00"
        Me.txtPrdDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrdDuration.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(11, 325)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Production Duration"
        '
        'txtprdCapPD
        '
        Me.txtprdCapPD.AllowNegetive = False
        Me.txtprdCapPD.AutoCap = False
        Me.txtprdCapPD.AutoTab = True
        Me.txtprdCapPD.BackColor = System.Drawing.Color.White
        Me.txtprdCapPD.CurrencySymbol = False
        Me.txtprdCapPD.DecimalPlaces = 2
        Me.txtprdCapPD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtprdCapPD.Location = New System.Drawing.Point(294, 347)
        Me.txtprdCapPD.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtprdCapPD.MyLabel = Me.Label13
        Me.txtprdCapPD.Name = "txtprdCapPD"
        Me.txtprdCapPD.Size = New System.Drawing.Size(82, 20)
        Me.txtprdCapPD.TabIndex = 3
        Me.txtprdCapPD.Text = "0.00"
        Me.txtprdCapPD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtprdCapPD.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(11, 351)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(178, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Production Capacity (Per Day)"
        '
        'cmdRemoveProcess
        '
        Me.cmdRemoveProcess.BackColor = System.Drawing.Color.White
        Me.cmdRemoveProcess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveProcess.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdRemoveProcess.Image = My.Resources.icons.remove16
        Me.cmdRemoveProcess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRemoveProcess.Location = New System.Drawing.Point(293, 272)
        Me.cmdRemoveProcess.Name = "cmdRemoveProcess"
        Me.cmdRemoveProcess.Size = New System.Drawing.Size(89, 30)
        Me.cmdRemoveProcess.TabIndex = 17
        Me.cmdRemoveProcess.TabStop = False
        Me.cmdRemoveProcess.Text = "&Remove"
        Me.cmdRemoveProcess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRemoveProcess.UseVisualStyleBackColor = True
        '
        'cmdAddProcess
        '
        Me.cmdAddProcess.BackColor = System.Drawing.Color.White
        Me.cmdAddProcess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddProcess.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdAddProcess.Image = My.Resources.icons.Add_icon_16
        Me.cmdAddProcess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddProcess.Location = New System.Drawing.Point(196, 272)
        Me.cmdAddProcess.Name = "cmdAddProcess"
        Me.cmdAddProcess.Size = New System.Drawing.Size(89, 30)
        Me.cmdAddProcess.TabIndex = 1
        Me.cmdAddProcess.Text = "&Add"
        Me.cmdAddProcess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddProcess.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(18, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Process"
        '
        'dgProcess
        '
        Me.dgProcess.AllowUserToAddRows = False
        Me.dgProcess.AllowUserToDeleteRows = False
        Me.dgProcess.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgProcess.BackgroundColor = System.Drawing.Color.White
        Me.dgProcess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgProcess.Location = New System.Drawing.Point(21, 103)
        Me.dgProcess.Name = "dgProcess"
        Me.dgProcess.ReadOnly = True
        Me.dgProcess.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgProcess.Size = New System.Drawing.Size(361, 163)
        Me.dgProcess.TabIndex = 12
        Me.dgProcess.TabStop = False
        '
        'txtMsrForm
        '
        Me.txtMsrForm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtMsrForm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtMsrForm.DefaultValue = CType(0, Long)
        Me.txtMsrForm.EndOFListRequired = False
        Me.txtMsrForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMsrForm.FormattingEnabled = True
        Me.txtMsrForm.Location = New System.Drawing.Point(167, 22)
        Me.txtMsrForm.MyLabel = Me.Label9
        Me.txtMsrForm.Name = "txtMsrForm"
        Me.txtMsrForm.Size = New System.Drawing.Size(192, 21)
        Me.txtMsrForm.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(6, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Measurment form template"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Discount Rate .g. 10%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Units"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 336)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Remark"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Default Tax Account"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Price"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(315, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "%"
        '
        'lblIsService
        '
        Me.lblIsService.AutoSize = True
        Me.lblIsService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsService.ForeColor = System.Drawing.Color.Black
        Me.lblIsService.Location = New System.Drawing.Point(9, 144)
        Me.lblIsService.Name = "lblIsService"
        Me.lblIsService.Size = New System.Drawing.Size(92, 13)
        Me.lblIsService.TabIndex = 26
        Me.lblIsService.Text = "Is Service Item"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Default Recnue Account"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(9, 272)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(151, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Default Expense Account"
        '
        'lnkUnits
        '
        Me.lnkUnits.AutoSize = True
        Me.lnkUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUnits.Location = New System.Drawing.Point(321, 112)
        Me.lnkUnits.Name = "lnkUnits"
        Me.lnkUnits.Size = New System.Drawing.Size(48, 13)
        Me.lnkUnits.TabIndex = 25000
        Me.lnkUnits.TabStop = True
        Me.lnkUnits.Text = "Add Unit"
        '
        'txtPurchaseAcc
        '
        Me.txtPurchaseAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPurchaseAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtPurchaseAcc.DefaultValue = CType(1, Long)
        Me.txtPurchaseAcc.EndOFListRequired = False
        Me.txtPurchaseAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurchaseAcc.FormattingEnabled = True
        Me.txtPurchaseAcc.Location = New System.Drawing.Point(178, 268)
        Me.txtPurchaseAcc.MyLabel = Me.Label12
        Me.txtPurchaseAcc.Name = "txtPurchaseAcc"
        Me.txtPurchaseAcc.Size = New System.Drawing.Size(191, 21)
        Me.txtPurchaseAcc.TabIndex = 8
        '
        'txtSalesAcc
        '
        Me.txtSalesAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSalesAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtSalesAcc.DefaultValue = CType(1, Long)
        Me.txtSalesAcc.EndOFListRequired = False
        Me.txtSalesAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalesAcc.FormattingEnabled = True
        Me.txtSalesAcc.Location = New System.Drawing.Point(178, 236)
        Me.txtSalesAcc.MyLabel = Me.Label5
        Me.txtSalesAcc.Name = "txtSalesAcc"
        Me.txtSalesAcc.Size = New System.Drawing.Size(191, 21)
        Me.txtSalesAcc.TabIndex = 7
        '
        'txtService
        '
        Me.txtService.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtService.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtService.BackColor = System.Drawing.SystemColors.Window
        Me.txtService.DefaultValue = CType(1, Long)
        Me.txtService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtService.EndOFListRequired = False
        Me.txtService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtService.FormattingEnabled = True
        Me.txtService.Location = New System.Drawing.Point(178, 140)
        Me.txtService.MyLabel = Me.lblIsService
        Me.txtService.Name = "txtService"
        Me.txtService.Size = New System.Drawing.Size(131, 21)
        Me.txtService.TabIndex = 4
        '
        'txtPrice
        '
        Me.txtPrice.AllowNegetive = False
        Me.txtPrice.AutoCap = False
        Me.txtPrice.AutoTab = True
        Me.txtPrice.BackColor = System.Drawing.Color.White
        Me.txtPrice.CurrencySymbol = True
        Me.txtPrice.DecimalPlaces = 2
        Me.txtPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(178, 172)
        Me.txtPrice.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.txtPrice.MyLabel = Me.Label2
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(131, 20)
        Me.txtPrice.TabIndex = 5
        Me.txtPrice.Text = "₹ 0.00"
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrice.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtDisc
        '
        Me.txtDisc.AllowNegetive = False
        Me.txtDisc.AutoCap = False
        Me.txtDisc.AutoTab = True
        Me.txtDisc.BackColor = System.Drawing.Color.White
        Me.txtDisc.CurrencySymbol = False
        Me.txtDisc.DecimalPlaces = 2
        Me.txtDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc.Location = New System.Drawing.Point(178, 204)
        Me.txtDisc.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDisc.MyLabel = Me.Label6
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(131, 20)
        Me.txtDisc.TabIndex = 6
        Me.txtDisc.Text = "0.00"
        Me.txtDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDisc.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtRemark
        '
        Me.txtRemark.AutoCap = False
        Me.txtRemark.AutoTab = True
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.Location = New System.Drawing.Point(178, 329)
        Me.txtRemark.Multiline = True
        Me.txtRemark.MyLabel = Me.Label8
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(191, 38)
        Me.txtRemark.TabIndex = 11
        '
        'txtUnit
        '
        Me.txtUnit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtUnit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtUnit.DefaultValue = CType(1, Long)
        Me.txtUnit.EndOFListRequired = False
        Me.txtUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnit.FormattingEnabled = True
        Me.txtUnit.Location = New System.Drawing.Point(178, 108)
        Me.txtUnit.MyLabel = Me.Label7
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(131, 21)
        Me.txtUnit.TabIndex = 3
        '
        'txtTax
        '
        Me.txtTax.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTax.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtTax.DefaultValue = CType(1, Long)
        Me.txtTax.EndOFListRequired = False
        Me.txtTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTax.FormattingEnabled = True
        Me.txtTax.Location = New System.Drawing.Point(178, 300)
        Me.txtTax.MyLabel = Me.Label3
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(131, 21)
        Me.txtTax.TabIndex = 10
        '
        'txtItemName
        '
        Me.txtItemName.AutoCap = True
        Me.txtItemName.AutoTab = True
        Me.txtItemName.BackColor = System.Drawing.Color.White
        Me.txtItemName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemName.Location = New System.Drawing.Point(178, 29)
        Me.txtItemName.MyLabel = Me.Label1
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(191, 20)
        Me.txtItemName.TabIndex = 0
        '
        'lblTaxRate
        '
        Me.lblTaxRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxRate.Location = New System.Drawing.Point(315, 300)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(45, 20)
        Me.lblTaxRate.TabIndex = 32
        Me.lblTaxRate.Text = "%"
        Me.lblTaxRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(720, 11)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 29)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.TabStop = False
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdSave.Image = My.Resources.icons.Save16
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(457, 11)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 29)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdConfig
        '
        Me.cmdConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfig.BackColor = System.Drawing.Color.White
        Me.cmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfig.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdConfig.Image = My.Resources.icons.Config_16
        Me.cmdConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdConfig.Location = New System.Drawing.Point(629, 10)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(85, 30)
        Me.cmdConfig.TabIndex = 2
        Me.cmdConfig.Text = "C&onfig"
        Me.cmdConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = System.Drawing.Color.White
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdDelete.Image = My.Resources.icons.Delete16
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(538, 10)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(85, 30)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdDelete)
        Me.Panel1.Controls.Add(Me.cmdConfig)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 426)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(802, 48)
        Me.Panel1.TabIndex = 2
        Me.Panel1.TabStop = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCatID)
        Me.GroupBox1.Controls.Add(Me.txtCatID)
        Me.GroupBox1.Controls.Add(Me.lblCode)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.lblTaxRate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lnkUnits)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPurchaseAcc)
        Me.GroupBox1.Controls.Add(Me.txtItemName)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtTax)
        Me.GroupBox1.Controls.Add(Me.txtSalesAcc)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblIsService)
        Me.GroupBox1.Controls.Add(Me.txtUnit)
        Me.GroupBox1.Controls.Add(Me.txtService)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtRemark)
        Me.GroupBox1.Controls.Add(Me.txtPrice)
        Me.GroupBox1.Controls.Add(Me.txtDisc)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.GroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(382, 380)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Item/Service Details"
        '
        'lblCatID
        '
        Me.lblCatID.AutoSize = True
        Me.lblCatID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatID.ForeColor = System.Drawing.Color.Black
        Me.lblCatID.Location = New System.Drawing.Point(9, 83)
        Me.lblCatID.Name = "lblCatID"
        Me.lblCatID.Size = New System.Drawing.Size(50, 13)
        Me.lblCatID.TabIndex = 25004
        Me.lblCatID.Text = "Catalog"
        '
        'txtCatID
        '
        Me.txtCatID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCatID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCatID.DefaultValue = CType(1, Long)
        Me.txtCatID.Enabled = False
        Me.txtCatID.EndOFListRequired = False
        Me.txtCatID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCatID.FormattingEnabled = True
        Me.txtCatID.Location = New System.Drawing.Point(178, 79)
        Me.txtCatID.MyLabel = Me.lblCatID
        Me.txtCatID.Name = "txtCatID"
        Me.txtCatID.Size = New System.Drawing.Size(191, 21)
        Me.txtCatID.TabIndex = 2
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode.ForeColor = System.Drawing.Color.Black
        Me.lblCode.Location = New System.Drawing.Point(9, 57)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(36, 13)
        Me.lblCode.TabIndex = 25001
        Me.lblCode.Text = "Code"
        '
        'txtCode
        '
        Me.txtCode.AutoCap = True
        Me.txtCode.AutoTab = True
        Me.txtCode.BackColor = System.Drawing.Color.White
        Me.txtCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(178, 53)
        Me.txtCode.MyLabel = Me.lblCode
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(191, 20)
        Me.txtCode.TabIndex = 1
        '
        'lblPreview
        '
        Me.lblPreview.AutoSize = True
        Me.lblPreview.Location = New System.Drawing.Point(174, 46)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(52, 13)
        Me.lblPreview.TabIndex = 26
        Me.lblPreview.TabStop = True
        Me.lblPreview.Text = "Preview"
        '
        'lnkAddTemplate
        '
        Me.lnkAddTemplate.AutoSize = True
        Me.lnkAddTemplate.Location = New System.Drawing.Point(233, 46)
        Me.lnkAddTemplate.Name = "lnkAddTemplate"
        Me.lnkAddTemplate.Size = New System.Drawing.Size(108, 13)
        Me.lnkAddTemplate.TabIndex = 27
        Me.lnkAddTemplate.TabStop = True
        Me.lnkAddTemplate.Text = "Add new template"
        '
        'frmItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(802, 474)
        Me.Controls.Add(Me.gpService)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item/Service Creation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gpService.ResumeLayout(False)
        Me.gpService.PerformLayout()
        CType(Me.dgProcess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtItemName As QUATATIX.gbTextBox
    Friend WithEvents gpService As System.Windows.Forms.GroupBox
    Friend WithEvents txtTax As QUATATIX.gbComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As QUATATIX.gbComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRemark As QUATATIX.gbTextBox
    Friend WithEvents txtMsrForm As QUATATIX.gbComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dgProcess As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDisc As QUATATIX.gbNumBox
    Friend WithEvents cmdRemoveProcess As QUATATIX.gbButton
    Friend WithEvents cmdAddProcess As QUATATIX.gbButton
    Friend WithEvents cmdSave As QUATATIX.gbButton
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents txtPrice As QUATATIX.gbNumBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtService As QUATATIX.gbComboBox
    Friend WithEvents lblIsService As System.Windows.Forms.Label
    Friend WithEvents txtSalesAcc As QUATATIX.gbComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPurchaseAcc As QUATATIX.gbComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lnkUnits As System.Windows.Forms.LinkLabel
    Friend WithEvents txtPrdDuration As QUATATIX.gbNumBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtprdCapPD As QUATATIX.gbNumBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblTaxRate As System.Windows.Forms.Label
    Friend WithEvents cmdConfig As QUATATIX.gbButton
    Friend WithEvents cmdDelete As QUATATIX.gbButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents txtCode As QUATATIX.gbTextBox
    Friend WithEvents lblCatID As System.Windows.Forms.Label
    Friend WithEvents txtCatID As QUATATIX.gbComboBox
    Friend WithEvents lnkAddTemplate As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPreview As System.Windows.Forms.LinkLabel
End Class
