<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccount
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccount))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdSave = New QUATATIX.gbButton(Me.components)
        Me.txtType = New QUATATIX.gbComboBox(Me.components)
        Me.txtTitle = New QUATATIX.gbTextBox(Me.components)
        Me.lblBal = New System.Windows.Forms.Label()
        Me.txtOpeningBalance = New QUATATIX.gbNumBox(Me.components)
        Me.txtAmtType = New QUATATIX.gbComboBox(Me.components)
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblAccCode = New System.Windows.Forms.Label()
        Me.txtAccCode = New QUATATIX.gbTextBox(Me.components)
        Me.lblOpBalDiff = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlBalance = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdConfig = New QUATATIX.gbButton(Me.components)
        Me.cmdDelete = New QUATATIX.gbButton(Me.components)
        Me.txtCustom5 = New QUATATIX.gbTextBox(Me.components)
        Me.lblCustom5 = New System.Windows.Forms.Label()
        Me.txtCustom4 = New QUATATIX.gbTextBox(Me.components)
        Me.lblCustom4 = New System.Windows.Forms.Label()
        Me.txtCustom3 = New QUATATIX.gbTextBox(Me.components)
        Me.lblCustom3 = New System.Windows.Forms.Label()
        Me.txtCustom2 = New QUATATIX.gbTextBox(Me.components)
        Me.lblCustom2 = New System.Windows.Forms.Label()
        Me.txtCustom1 = New QUATATIX.gbTextBox(Me.components)
        Me.lblCutom1 = New System.Windows.Forms.Label()
        Me.txtTaxClass = New QUATATIX.gbComboBox(Me.components)
        Me.lblTaxClass = New System.Windows.Forms.Label()
        Me.txtTaxRate = New QUATATIX.gbNumBox(Me.components)
        Me.lblTaxRate = New System.Windows.Forms.Label()
        Me.txtBankCode = New QUATATIX.gbTextBox(Me.components)
        Me.lblBankCode = New System.Windows.Forms.Label()
        Me.txtBankAccNum = New QUATATIX.gbTextBox(Me.components)
        Me.lblBankAccNum = New System.Windows.Forms.Label()
        Me.txtBankName = New QUATATIX.gbTextBox(Me.components)
        Me.lblBankName = New System.Windows.Forms.Label()
        Me.txtEmail = New QUATATIX.gbTextBox(Me.components)
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtMobile = New QUATATIX.gbTextBox(Me.components)
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.txtContact = New QUATATIX.gbTextBox(Me.components)
        Me.lblContact = New System.Windows.Forms.Label()
        Me.txtAddress = New QUATATIX.gbTextBox(Me.components)
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.grpContactDetails = New System.Windows.Forms.GroupBox()
        Me.grpBankDetails = New System.Windows.Forms.GroupBox()
        Me.grpTax = New System.Windows.Forms.GroupBox()
        Me.grpCustomDetails = New System.Windows.Forms.GroupBox()
        Me.Panel1.SuspendLayout()
        Me.pnlBalance.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.grpContactDetails.SuspendLayout()
        Me.grpBankDetails.SuspendLayout()
        Me.grpTax.SuspendLayout()
        Me.grpCustomDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(16, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(32, 13)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Title"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(16, 78)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(35, 13)
        Me.lblType.TabIndex = 1
        Me.lblType.Text = "Type"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(749, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 30)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.TabStop = False
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdSave.Image = My.Resources.icons.Save16
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(473, 6)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 30)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtType
        '
        Me.txtType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtType.DefaultValue = CType(0, Long)
        Me.txtType.EndOFListRequired = False
        Me.txtType.FormattingEnabled = True
        Me.txtType.Location = New System.Drawing.Point(111, 74)
        Me.txtType.MyLabel = Me.lblType
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(245, 21)
        Me.txtType.TabIndex = 2
        Me.txtType.Text = " "
        '
        'txtTitle
        '
        Me.txtTitle.AutoCap = True
        Me.txtTitle.BackColor = System.Drawing.Color.White
        Me.txtTitle.Location = New System.Drawing.Point(111, 16)
        Me.txtTitle.MyLabel = Me.lblTitle
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(246, 20)
        Me.txtTitle.TabIndex = 0
        '
        'lblBal
        '
        Me.lblBal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblBal.AutoSize = True
        Me.lblBal.BackColor = System.Drawing.Color.Transparent
        Me.lblBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblBal.Location = New System.Drawing.Point(457, 11)
        Me.lblBal.Name = "lblBal"
        Me.lblBal.Size = New System.Drawing.Size(104, 13)
        Me.lblBal.TabIndex = 5
        Me.lblBal.Text = "Opening Balance"
        '
        'txtOpeningBalance
        '
        Me.txtOpeningBalance.AllowNegetive = False
        Me.txtOpeningBalance.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtOpeningBalance.AutoCap = False
        Me.txtOpeningBalance.BackColor = System.Drawing.Color.White
        Me.txtOpeningBalance.CurrencySymbol = True
        Me.txtOpeningBalance.DecimalPlaces = 0
        Me.txtOpeningBalance.Location = New System.Drawing.Point(691, 7)
        Me.txtOpeningBalance.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOpeningBalance.MyLabel = Me.lblBal
        Me.txtOpeningBalance.Name = "txtOpeningBalance"
        Me.txtOpeningBalance.Size = New System.Drawing.Size(93, 20)
        Me.txtOpeningBalance.TabIndex = 3
        Me.txtOpeningBalance.Text = "₹ 0"
        Me.txtOpeningBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOpeningBalance.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtAmtType
        '
        Me.txtAmtType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtAmtType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAmtType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtAmtType.DefaultValue = CType(0, Long)
        Me.txtAmtType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtAmtType.EndOFListRequired = False
        Me.txtAmtType.FormattingEnabled = True
        Me.txtAmtType.Location = New System.Drawing.Point(790, 7)
        Me.txtAmtType.MyLabel = Nothing
        Me.txtAmtType.Name = "txtAmtType"
        Me.txtAmtType.Size = New System.Drawing.Size(44, 21)
        Me.txtAmtType.TabIndex = 4
        '
        'lblStartDate
        '
        Me.lblStartDate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStartDate.Location = New System.Drawing.Point(565, 8)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(120, 19)
        Me.lblStartDate.TabIndex = 6
        Me.lblStartDate.Text = "Date"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblAccCode)
        Me.Panel1.Controls.Add(Me.txtAccCode)
        Me.Panel1.Controls.Add(Me.lblOpBalDiff)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtType)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.txtTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(841, 121)
        Me.Panel1.TabIndex = 0
        '
        'lblAccCode
        '
        Me.lblAccCode.AutoSize = True
        Me.lblAccCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccCode.Location = New System.Drawing.Point(16, 49)
        Me.lblAccCode.Name = "lblAccCode"
        Me.lblAccCode.Size = New System.Drawing.Size(87, 13)
        Me.lblAccCode.TabIndex = 9
        Me.lblAccCode.Text = "Account Code"
        '
        'txtAccCode
        '
        Me.txtAccCode.AutoCap = True
        Me.txtAccCode.BackColor = System.Drawing.Color.White
        Me.txtAccCode.Location = New System.Drawing.Point(111, 45)
        Me.txtAccCode.MyLabel = Me.lblAccCode
        Me.txtAccCode.Name = "txtAccCode"
        Me.txtAccCode.Size = New System.Drawing.Size(246, 20)
        Me.txtAccCode.TabIndex = 1
        '
        'lblOpBalDiff
        '
        Me.lblOpBalDiff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOpBalDiff.BackColor = System.Drawing.Color.Transparent
        Me.lblOpBalDiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpBalDiff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOpBalDiff.Location = New System.Drawing.Point(729, 8)
        Me.lblOpBalDiff.Name = "lblOpBalDiff"
        Me.lblOpBalDiff.Size = New System.Drawing.Size(105, 19)
        Me.lblOpBalDiff.TabIndex = 7
        Me.lblOpBalDiff.Text = "0.00"
        Me.lblOpBalDiff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(632, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Dif. in Op. Bal."
        '
        'pnlBalance
        '
        Me.pnlBalance.AutoSize = False
        Me.pnlBalance.BackColor = System.Drawing.Color.Transparent
        Me.pnlBalance.Controls.Add(Me.lblBal)
        Me.pnlBalance.Controls.Add(Me.txtAmtType)
        Me.pnlBalance.Controls.Add(Me.lblStartDate)
        Me.pnlBalance.Controls.Add(Me.txtOpeningBalance)
        Me.pnlBalance.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBalance.Location = New System.Drawing.Point(0, 435)
        Me.pnlBalance.Name = "pnlBalance"
        Me.pnlBalance.Size = New System.Drawing.Size(841, 31)
        Me.pnlBalance.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.AutoSize = False
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdConfig)
        Me.Panel2.Controls.Add(Me.cmdDelete)
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 466)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(841, 45)
        Me.Panel2.TabIndex = 3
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
        Me.cmdConfig.Location = New System.Drawing.Point(655, 7)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(85, 30)
        Me.cmdConfig.TabIndex = 44
        Me.cmdConfig.Text = "&Config"
        Me.cmdConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = System.Drawing.Color.White
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdDelete.Image = My.Resources.icons.Delete16
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(564, 6)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(85, 30)
        Me.cmdDelete.TabIndex = 43
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'txtCustom5
        '
        Me.txtCustom5.AutoCap = True
        Me.txtCustom5.BackColor = System.Drawing.Color.White
        Me.txtCustom5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustom5.Location = New System.Drawing.Point(118, 124)
        Me.txtCustom5.MyLabel = Me.lblCustom5
        Me.txtCustom5.Name = "txtCustom5"
        Me.txtCustom5.Size = New System.Drawing.Size(138, 20)
        Me.txtCustom5.TabIndex = 16
        '
        'lblCustom5
        '
        Me.lblCustom5.AutoSize = True
        Me.lblCustom5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustom5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustom5.Location = New System.Drawing.Point(9, 127)
        Me.lblCustom5.Name = "lblCustom5"
        Me.lblCustom5.Size = New System.Drawing.Size(59, 13)
        Me.lblCustom5.TabIndex = 11
        Me.lblCustom5.Text = "Custom 5"
        '
        'txtCustom4
        '
        Me.txtCustom4.AutoCap = True
        Me.txtCustom4.BackColor = System.Drawing.Color.White
        Me.txtCustom4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustom4.Location = New System.Drawing.Point(118, 98)
        Me.txtCustom4.MyLabel = Me.lblCustom4
        Me.txtCustom4.Name = "txtCustom4"
        Me.txtCustom4.Size = New System.Drawing.Size(138, 20)
        Me.txtCustom4.TabIndex = 15
        '
        'lblCustom4
        '
        Me.lblCustom4.AutoSize = True
        Me.lblCustom4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustom4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustom4.Location = New System.Drawing.Point(9, 101)
        Me.lblCustom4.Name = "lblCustom4"
        Me.lblCustom4.Size = New System.Drawing.Size(59, 13)
        Me.lblCustom4.TabIndex = 10
        Me.lblCustom4.Text = "Custom 4"
        '
        'txtCustom3
        '
        Me.txtCustom3.AutoCap = True
        Me.txtCustom3.BackColor = System.Drawing.Color.White
        Me.txtCustom3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustom3.Location = New System.Drawing.Point(118, 72)
        Me.txtCustom3.MyLabel = Me.lblCustom3
        Me.txtCustom3.Name = "txtCustom3"
        Me.txtCustom3.Size = New System.Drawing.Size(138, 20)
        Me.txtCustom3.TabIndex = 14
        '
        'lblCustom3
        '
        Me.lblCustom3.AutoSize = True
        Me.lblCustom3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustom3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustom3.Location = New System.Drawing.Point(9, 75)
        Me.lblCustom3.Name = "lblCustom3"
        Me.lblCustom3.Size = New System.Drawing.Size(59, 13)
        Me.lblCustom3.TabIndex = 9
        Me.lblCustom3.Text = "Custom 3"
        '
        'txtCustom2
        '
        Me.txtCustom2.AutoCap = True
        Me.txtCustom2.BackColor = System.Drawing.Color.White
        Me.txtCustom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustom2.Location = New System.Drawing.Point(118, 46)
        Me.txtCustom2.MyLabel = Me.lblCustom2
        Me.txtCustom2.Name = "txtCustom2"
        Me.txtCustom2.Size = New System.Drawing.Size(138, 20)
        Me.txtCustom2.TabIndex = 13
        '
        'lblCustom2
        '
        Me.lblCustom2.AutoSize = True
        Me.lblCustom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustom2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustom2.Location = New System.Drawing.Point(9, 49)
        Me.lblCustom2.Name = "lblCustom2"
        Me.lblCustom2.Size = New System.Drawing.Size(59, 13)
        Me.lblCustom2.TabIndex = 8
        Me.lblCustom2.Text = "Custom 2"
        '
        'txtCustom1
        '
        Me.txtCustom1.AutoCap = True
        Me.txtCustom1.BackColor = System.Drawing.Color.White
        Me.txtCustom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustom1.Location = New System.Drawing.Point(118, 20)
        Me.txtCustom1.MyLabel = Me.lblCutom1
        Me.txtCustom1.Name = "txtCustom1"
        Me.txtCustom1.Size = New System.Drawing.Size(138, 20)
        Me.txtCustom1.TabIndex = 12
        '
        'lblCutom1
        '
        Me.lblCutom1.AutoSize = True
        Me.lblCutom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCutom1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCutom1.Location = New System.Drawing.Point(9, 23)
        Me.lblCutom1.Name = "lblCutom1"
        Me.lblCutom1.Size = New System.Drawing.Size(59, 13)
        Me.lblCutom1.TabIndex = 7
        Me.lblCutom1.Text = "Custom 1"
        '
        'txtTaxClass
        '
        Me.txtTaxClass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTaxClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtTaxClass.DefaultValue = CType(0, Long)
        Me.txtTaxClass.EndOFListRequired = False
        Me.txtTaxClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxClass.FormattingEnabled = True
        Me.txtTaxClass.Location = New System.Drawing.Point(110, 23)
        Me.txtTaxClass.MyLabel = Me.lblTaxClass
        Me.txtTaxClass.Name = "txtTaxClass"
        Me.txtTaxClass.Size = New System.Drawing.Size(137, 21)
        Me.txtTaxClass.TabIndex = 0
        Me.txtTaxClass.Text = " "
        '
        'lblTaxClass
        '
        Me.lblTaxClass.AutoSize = True
        Me.lblTaxClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxClass.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTaxClass.Location = New System.Drawing.Point(10, 27)
        Me.lblTaxClass.Name = "lblTaxClass"
        Me.lblTaxClass.Size = New System.Drawing.Size(62, 13)
        Me.lblTaxClass.TabIndex = 14
        Me.lblTaxClass.Text = "Tax Class"
        '
        'txtTaxRate
        '
        Me.txtTaxRate.AllowNegetive = False
        Me.txtTaxRate.AutoCap = False
        Me.txtTaxRate.BackColor = System.Drawing.Color.White
        Me.txtTaxRate.CurrencySymbol = False
        Me.txtTaxRate.DecimalPlaces = 2
        Me.txtTaxRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRate.Location = New System.Drawing.Point(110, 48)
        Me.txtTaxRate.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTaxRate.MyLabel = Me.lblTaxRate
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Size = New System.Drawing.Size(137, 20)
        Me.txtTaxRate.TabIndex = 0
        Me.txtTaxRate.Text = "0.00"
        Me.txtTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxRate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblTaxRate
        '
        Me.lblTaxRate.AutoSize = True
        Me.lblTaxRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTaxRate.Location = New System.Drawing.Point(10, 52)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(59, 13)
        Me.lblTaxRate.TabIndex = 3
        Me.lblTaxRate.Text = "Tax Rate"
        '
        'txtBankCode
        '
        Me.txtBankCode.AutoCap = True
        Me.txtBankCode.BackColor = System.Drawing.Color.White
        Me.txtBankCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankCode.Location = New System.Drawing.Point(129, 71)
        Me.txtBankCode.MyLabel = Me.lblBankCode
        Me.txtBankCode.Name = "txtBankCode"
        Me.txtBankCode.Size = New System.Drawing.Size(112, 20)
        Me.txtBankCode.TabIndex = 2
        '
        'lblBankCode
        '
        Me.lblBankCode.AutoSize = True
        Me.lblBankCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBankCode.Location = New System.Drawing.Point(6, 75)
        Me.lblBankCode.Name = "lblBankCode"
        Me.lblBankCode.Size = New System.Drawing.Size(69, 13)
        Me.lblBankCode.TabIndex = 6
        Me.lblBankCode.Text = "Bank Code"
        '
        'txtBankAccNum
        '
        Me.txtBankAccNum.AutoCap = True
        Me.txtBankAccNum.BackColor = System.Drawing.Color.White
        Me.txtBankAccNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankAccNum.Location = New System.Drawing.Point(129, 47)
        Me.txtBankAccNum.MyLabel = Me.lblBankAccNum
        Me.txtBankAccNum.Name = "txtBankAccNum"
        Me.txtBankAccNum.Size = New System.Drawing.Size(112, 20)
        Me.txtBankAccNum.TabIndex = 1
        '
        'lblBankAccNum
        '
        Me.lblBankAccNum.AutoSize = True
        Me.lblBankAccNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBankAccNum.Location = New System.Drawing.Point(6, 51)
        Me.lblBankAccNum.Name = "lblBankAccNum"
        Me.lblBankAccNum.Size = New System.Drawing.Size(120, 13)
        Me.lblBankAccNum.TabIndex = 5
        Me.lblBankAccNum.Text = "Bank Account Num."
        '
        'txtBankName
        '
        Me.txtBankName.AutoCap = True
        Me.txtBankName.BackColor = System.Drawing.Color.White
        Me.txtBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankName.Location = New System.Drawing.Point(129, 23)
        Me.txtBankName.MyLabel = Me.lblBankName
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(112, 20)
        Me.txtBankName.TabIndex = 0
        '
        'lblBankName
        '
        Me.lblBankName.AutoSize = True
        Me.lblBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBankName.Location = New System.Drawing.Point(6, 27)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Size = New System.Drawing.Size(72, 13)
        Me.lblBankName.TabIndex = 4
        Me.lblBankName.Text = "Bank Name"
        '
        'txtEmail
        '
        Me.txtEmail.AutoCap = True
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(70, 140)
        Me.txtEmail.MyLabel = Me.lblEmail
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(177, 20)
        Me.txtEmail.TabIndex = 3
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmail.Location = New System.Drawing.Point(9, 141)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(37, 13)
        Me.lblEmail.TabIndex = 6
        Me.lblEmail.Text = "Email"
        '
        'txtMobile
        '
        Me.txtMobile.AutoCap = True
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.Location = New System.Drawing.Point(70, 114)
        Me.txtMobile.MyLabel = Me.lblMobile
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(177, 20)
        Me.txtMobile.TabIndex = 2
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMobile.Location = New System.Drawing.Point(9, 117)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(44, 13)
        Me.lblMobile.TabIndex = 5
        Me.lblMobile.Text = "Mobile"
        '
        'txtContact
        '
        Me.txtContact.AutoCap = True
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact.Location = New System.Drawing.Point(70, 88)
        Me.txtContact.MyLabel = Me.lblContact
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(177, 20)
        Me.txtContact.TabIndex = 1
        '
        'lblContact
        '
        Me.lblContact.AutoSize = True
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContact.Location = New System.Drawing.Point(9, 91)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(51, 13)
        Me.lblContact.TabIndex = 4
        Me.lblContact.Text = "Contact"
        '
        'txtAddress
        '
        Me.txtAddress.AutoCap = True
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(70, 27)
        Me.txtAddress.Multiline = True
        Me.txtAddress.MyLabel = Me.lblAddress
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(177, 55)
        Me.txtAddress.TabIndex = 0
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress.Location = New System.Drawing.Point(9, 27)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(52, 13)
        Me.lblAddress.TabIndex = 3
        Me.lblAddress.Text = "Address"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.FlowLayoutPanel2.Controls.Add(Me.grpContactDetails)
        Me.FlowLayoutPanel2.Controls.Add(Me.grpBankDetails)
        Me.FlowLayoutPanel2.Controls.Add(Me.grpTax)
        Me.FlowLayoutPanel2.Controls.Add(Me.grpCustomDetails)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 121)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Padding = New System.Windows.Forms.Padding(10)
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(841, 314)
        Me.FlowLayoutPanel2.TabIndex = 1
        '
        'grpContactDetails
        '
        Me.grpContactDetails.Controls.Add(Me.lblAddress)
        Me.grpContactDetails.Controls.Add(Me.txtEmail)
        Me.grpContactDetails.Controls.Add(Me.lblContact)
        Me.grpContactDetails.Controls.Add(Me.txtMobile)
        Me.grpContactDetails.Controls.Add(Me.lblMobile)
        Me.grpContactDetails.Controls.Add(Me.txtContact)
        Me.grpContactDetails.Controls.Add(Me.lblEmail)
        Me.grpContactDetails.Controls.Add(Me.txtAddress)
        Me.grpContactDetails.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grpContactDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpContactDetails.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.grpContactDetails.Location = New System.Drawing.Point(13, 13)
        Me.grpContactDetails.Name = "grpContactDetails"
        Me.grpContactDetails.Size = New System.Drawing.Size(267, 168)
        Me.grpContactDetails.TabIndex = 0
        Me.grpContactDetails.TabStop = False
        Me.grpContactDetails.Text = "Contact Details"
        '
        'grpBankDetails
        '
        Me.grpBankDetails.Controls.Add(Me.lblBankAccNum)
        Me.grpBankDetails.Controls.Add(Me.lblBankName)
        Me.grpBankDetails.Controls.Add(Me.txtBankCode)
        Me.grpBankDetails.Controls.Add(Me.lblBankCode)
        Me.grpBankDetails.Controls.Add(Me.txtBankAccNum)
        Me.grpBankDetails.Controls.Add(Me.txtBankName)
        Me.grpBankDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBankDetails.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.grpBankDetails.Location = New System.Drawing.Point(13, 187)
        Me.grpBankDetails.Name = "grpBankDetails"
        Me.grpBankDetails.Size = New System.Drawing.Size(267, 108)
        Me.grpBankDetails.TabIndex = 1
        Me.grpBankDetails.TabStop = False
        Me.grpBankDetails.Text = "Bank Details"
        '
        'grpTax
        '
        Me.grpTax.Controls.Add(Me.txtTaxClass)
        Me.grpTax.Controls.Add(Me.lblTaxClass)
        Me.grpTax.Controls.Add(Me.lblTaxRate)
        Me.grpTax.Controls.Add(Me.txtTaxRate)
        Me.grpTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTax.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.grpTax.Location = New System.Drawing.Point(286, 13)
        Me.grpTax.Name = "grpTax"
        Me.grpTax.Size = New System.Drawing.Size(267, 108)
        Me.grpTax.TabIndex = 2
        Me.grpTax.TabStop = False
        Me.grpTax.Text = "Tax Details"
        '
        'grpCustomDetails
        '
        Me.grpCustomDetails.Controls.Add(Me.txtCustom4)
        Me.grpCustomDetails.Controls.Add(Me.txtCustom5)
        Me.grpCustomDetails.Controls.Add(Me.lblCutom1)
        Me.grpCustomDetails.Controls.Add(Me.lblCustom2)
        Me.grpCustomDetails.Controls.Add(Me.txtCustom3)
        Me.grpCustomDetails.Controls.Add(Me.lblCustom3)
        Me.grpCustomDetails.Controls.Add(Me.txtCustom2)
        Me.grpCustomDetails.Controls.Add(Me.lblCustom4)
        Me.grpCustomDetails.Controls.Add(Me.txtCustom1)
        Me.grpCustomDetails.Controls.Add(Me.lblCustom5)
        Me.grpCustomDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCustomDetails.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.grpCustomDetails.Location = New System.Drawing.Point(286, 127)
        Me.grpCustomDetails.Name = "grpCustomDetails"
        Me.grpCustomDetails.Size = New System.Drawing.Size(267, 168)
        Me.grpCustomDetails.TabIndex = 3
        Me.grpCustomDetails.TabStop = False
        Me.grpCustomDetails.Text = "Custom Details"
        '
        'frmAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = False
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(841, 511)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlBalance)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Account"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlBalance.ResumeLayout(False)
        Me.pnlBalance.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.grpContactDetails.ResumeLayout(False)
        Me.grpContactDetails.PerformLayout()
        Me.grpBankDetails.ResumeLayout(False)
        Me.grpBankDetails.PerformLayout()
        Me.grpTax.ResumeLayout(False)
        Me.grpTax.PerformLayout()
        Me.grpCustomDetails.ResumeLayout(False)
        Me.grpCustomDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtTitle As QUATATIX.gbTextBox
    Friend WithEvents txtType As QUATATIX.gbComboBox
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents cmdSave As QUATATIX.gbButton
    Friend WithEvents lblBal As System.Windows.Forms.Label
    Friend WithEvents txtOpeningBalance As QUATATIX.gbNumBox
    Friend WithEvents txtAmtType As QUATATIX.gbComboBox
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents pnlBalance As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblOpBalDiff As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As QUATATIX.gbButton
    Friend WithEvents cmdConfig As gbButton
    Friend WithEvents txtCustom5 As gbTextBox
    Friend WithEvents txtCustom4 As gbTextBox
    Friend WithEvents txtCustom3 As gbTextBox
    Friend WithEvents txtCustom2 As gbTextBox
    Friend WithEvents txtCustom1 As gbTextBox
    Friend WithEvents lblCustom5 As Label
    Friend WithEvents lblCustom4 As Label
    Friend WithEvents lblCustom3 As Label
    Friend WithEvents lblCustom2 As Label
    Friend WithEvents lblCutom1 As Label
    Friend WithEvents txtTaxClass As gbComboBox
    Friend WithEvents lblTaxClass As Label
    Friend WithEvents txtTaxRate As gbNumBox
    Friend WithEvents lblTaxRate As Label
    Friend WithEvents txtBankCode As gbTextBox
    Friend WithEvents txtBankAccNum As gbTextBox
    Friend WithEvents txtBankName As gbTextBox
    Friend WithEvents lblBankCode As Label
    Friend WithEvents lblBankAccNum As Label
    Friend WithEvents lblBankName As Label
    Friend WithEvents txtEmail As gbTextBox
    Friend WithEvents txtMobile As gbTextBox
    Friend WithEvents txtContact As gbTextBox
    Friend WithEvents txtAddress As gbTextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents lblMobile As Label
    Friend WithEvents lblContact As Label
    Friend WithEvents lblAddress As Label
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents grpContactDetails As GroupBox
    Friend WithEvents grpBankDetails As GroupBox
    Friend WithEvents grpTax As GroupBox
    Friend WithEvents grpCustomDetails As GroupBox
    Friend WithEvents lblAccCode As Label
    Friend WithEvents txtAccCode As gbTextBox
End Class
