<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomer))
        Me.lblBal = New System.Windows.Forms.Label()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.lblBusiName = New System.Windows.Forms.Label()
        Me.lblDOB = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.lblUID = New System.Windows.Forms.Label()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkNewCat = New System.Windows.Forms.LinkLabel()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.lblMariSt = New System.Windows.Forms.Label()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblCat = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtAmtType = New QUATATIX.gbComboBox(Me.components)
        Me.txtOpeningBalance = New QUATATIX.gbNumBox(Me.components)
        Me.txtTitle = New QUATATIX.gbTextBox(Me.components)
        Me.txtStatus = New QUATATIX.gbComboBox(Me.components)
        Me.txtCategory = New QUATATIX.gbComboBox(Me.components)
        Me.txtRemark = New QUATATIX.gbTextBox(Me.components)
        Me.txtCompany = New QUATATIX.gbTextBox(Me.components)
        Me.txtHonorific = New QUATATIX.gbComboBox(Me.components)
        Me.lblHonorific = New System.Windows.Forms.Label()
        Me.txtAccCode = New QUATATIX.gbTextBox(Me.components)
        Me.txtMaritalStatus = New QUATATIX.gbComboBox(Me.components)
        Me.txtAddress = New QUATATIX.gbTextBox(Me.components)
        Me.txtGender = New QUATATIX.gbComboBox(Me.components)
        Me.txtContact = New QUATATIX.gbTextBox(Me.components)
        Me.txtMobile = New QUATATIX.gbTextBox(Me.components)
        Me.txtCountry = New QUATATIX.gbComboBox(Me.components)
        Me.txtCity = New QUATATIX.gbComboBox(Me.components)
        Me.txtState = New QUATATIX.gbComboBox(Me.components)
        Me.txtEmail = New QUATATIX.gbTextBox(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdDelete = New QUATATIX.gbButton(Me.components)
        Me.cmdSave = New QUATATIX.gbButton(Me.components)
        Me.picCustomer = New System.Windows.Forms.PictureBox()
        Me.txtDOB = New QUATATIX.gbDateBox(Me.components)
        Me.cmdConfig = New QUATATIX.gbButton(Me.components)
        Me.lblOpBalDiff = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StartWebcamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBal
        '
        Me.lblBal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBal.AutoSize = True
        Me.lblBal.BackColor = System.Drawing.Color.Transparent
        Me.lblBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBal.Location = New System.Drawing.Point(527, 414)
        Me.lblBal.Name = "lblBal"
        Me.lblBal.Size = New System.Drawing.Size(73, 13)
        Me.lblBal.TabIndex = 46
        Me.lblBal.Text = "Op Balance"
        '
        'lblStartDate
        '
        Me.lblStartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartDate.Location = New System.Drawing.Point(530, 437)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(203, 20)
        Me.lblStartDate.TabIndex = 47
        Me.lblStartDate.Text = "Date"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkLabel7
        '
        Me.LinkLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New System.Drawing.Point(530, 264)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(109, 15)
        Me.LinkLabel7.TabIndex = 43
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Start Webcam (F1)"
        '
        'lblBusiName
        '
        Me.lblBusiName.AutoSize = True
        Me.lblBusiName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBusiName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBusiName.Location = New System.Drawing.Point(11, 168)
        Me.lblBusiName.Name = "lblBusiName"
        Me.lblBusiName.Size = New System.Drawing.Size(93, 13)
        Me.lblBusiName.TabIndex = 41
        Me.lblBusiName.Text = "Business Name"
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDOB.Location = New System.Drawing.Point(8, 352)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(79, 13)
        Me.lblDOB.TabIndex = 17
        Me.lblDOB.Text = "Date of Birth"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(527, 337)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(43, 13)
        Me.lblStatus.TabIndex = 40
        Me.lblStatus.Text = "Status"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(363, 107)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(39, 15)
        Me.LinkLabel6.TabIndex = 38
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Reset"
        '
        'lblUID
        '
        Me.lblUID.AutoSize = True
        Me.lblUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUID.Location = New System.Drawing.Point(11, 108)
        Me.lblUID.Name = "lblUID"
        Me.lblUID.Size = New System.Drawing.Size(87, 13)
        Me.lblUID.TabIndex = 37
        Me.lblUID.Text = "Account Code"
        '
        'lblRemark
        '
        Me.lblRemark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemark.Location = New System.Drawing.Point(527, 378)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(50, 13)
        Me.lblRemark.TabIndex = 36
        Me.lblRemark.Text = "Remark"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(370, 457)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(32, 15)
        Me.LinkLabel5.TabIndex = 34
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "New"
        Me.LinkLabel5.Visible = False
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(370, 426)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(32, 15)
        Me.LinkLabel4.TabIndex = 33
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "New"
        Me.LinkLabel4.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(370, 395)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(32, 15)
        Me.LinkLabel3.TabIndex = 32
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "New"
        Me.LinkLabel3.Visible = False
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCity.Location = New System.Drawing.Point(11, 459)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(28, 13)
        Me.lblCity.TabIndex = 31
        Me.lblCity.Text = "City"
        Me.lblCity.Visible = False
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblState.Location = New System.Drawing.Point(11, 428)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(37, 13)
        Me.lblState.TabIndex = 29
        Me.lblState.Text = "State"
        Me.lblState.Visible = False
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCountry.Location = New System.Drawing.Point(11, 397)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(50, 13)
        Me.lblCountry.TabIndex = 27
        Me.lblCountry.Text = "Country"
        Me.lblCountry.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(709, 265)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(74, 15)
        Me.LinkLabel2.TabIndex = 25
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Clear Image"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(530, 279)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(121, 15)
        Me.LinkLabel1.TabIndex = 24
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Browse MyComputer"
        '
        'lnkNewCat
        '
        Me.lnkNewCat.AutoSize = True
        Me.lnkNewCat.Location = New System.Drawing.Point(370, 17)
        Me.lnkNewCat.Name = "lnkNewCat"
        Me.lnkNewCat.Size = New System.Drawing.Size(32, 15)
        Me.lnkNewCat.TabIndex = 22
        Me.lnkNewCat.TabStop = True
        Me.lnkNewCat.Text = "New"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmail.Location = New System.Drawing.Point(8, 323)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(37, 13)
        Me.lblEmail.TabIndex = 16
        Me.lblEmail.Text = "Email"
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMobile.Location = New System.Drawing.Point(8, 294)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(44, 13)
        Me.lblMobile.TabIndex = 14
        Me.lblMobile.Text = "Mobile"
        '
        'lblContact
        '
        Me.lblContact.AutoSize = True
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContact.Location = New System.Drawing.Point(8, 265)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(51, 13)
        Me.lblContact.TabIndex = 12
        Me.lblContact.Text = "Contact"
        '
        'lblMariSt
        '
        Me.lblMariSt.AutoSize = True
        Me.lblMariSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMariSt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMariSt.Location = New System.Drawing.Point(230, 138)
        Me.lblMariSt.Name = "lblMariSt"
        Me.lblMariSt.Size = New System.Drawing.Size(85, 13)
        Me.lblMariSt.TabIndex = 10
        Me.lblMariSt.Text = "Marital Status"
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGender.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGender.Location = New System.Drawing.Point(11, 138)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(48, 13)
        Me.lblGender.TabIndex = 8
        Me.lblGender.Text = "Gender"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress.Location = New System.Drawing.Point(11, 217)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(52, 13)
        Me.lblAddress.TabIndex = 6
        Me.lblAddress.Text = "Address"
        '
        'lblCat
        '
        Me.lblCat.AutoSize = True
        Me.lblCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCat.Location = New System.Drawing.Point(11, 19)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.Size = New System.Drawing.Size(57, 13)
        Me.lblCat.TabIndex = 2
        Me.lblCat.Text = "Category"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(11, 78)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(32, 13)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Title"
        '
        'txtAmtType
        '
        Me.txtAmtType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAmtType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAmtType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtAmtType.DefaultValue = CType(1, Long)
        Me.txtAmtType.EndOFListRequired = False
        Me.txtAmtType.FormattingEnabled = True
        Me.txtAmtType.Location = New System.Drawing.Point(739, 411)
        Me.txtAmtType.MyLabel = Me.lblStatus
        Me.txtAmtType.Name = "txtAmtType"
        Me.txtAmtType.Size = New System.Drawing.Size(53, 23)
        Me.txtAmtType.TabIndex = 15
        '
        'txtOpeningBalance
        '
        Me.txtOpeningBalance.AllowNegetive = False
        Me.txtOpeningBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOpeningBalance.AutoCap = False
        Me.txtOpeningBalance.AutoTab = True
        Me.txtOpeningBalance.BackColor = System.Drawing.Color.White
        Me.txtOpeningBalance.CurrencySymbol = True
        Me.txtOpeningBalance.DecimalPlaces = 0
        Me.txtOpeningBalance.Location = New System.Drawing.Point(629, 413)
        Me.txtOpeningBalance.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOpeningBalance.MyLabel = Me.lblBal
        Me.txtOpeningBalance.Name = "txtOpeningBalance"
        Me.txtOpeningBalance.Size = New System.Drawing.Size(104, 21)
        Me.txtOpeningBalance.TabIndex = 14
        Me.txtOpeningBalance.Text = "₹ 0"
        Me.txtOpeningBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOpeningBalance.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtTitle
        '
        Me.txtTitle.AutoCap = True
        Me.txtTitle.AutoTab = True
        Me.txtTitle.BackColor = System.Drawing.Color.White
        Me.txtTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(133, 74)
        Me.txtTitle.MyLabel = Me.lblTitle
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(269, 21)
        Me.txtTitle.TabIndex = 2
        '
        'txtStatus
        '
        Me.txtStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtStatus.DefaultValue = CType(1, Long)
        Me.txtStatus.EndOFListRequired = False
        Me.txtStatus.FormattingEnabled = True
        Me.txtStatus.Location = New System.Drawing.Point(627, 333)
        Me.txtStatus.MyLabel = Me.lblStatus
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(165, 23)
        Me.txtStatus.TabIndex = 12
        '
        'txtCategory
        '
        Me.txtCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCategory.DefaultValue = CType(0, Long)
        Me.txtCategory.EndOFListRequired = False
        Me.txtCategory.FormattingEnabled = True
        Me.txtCategory.Location = New System.Drawing.Point(133, 14)
        Me.txtCategory.MyLabel = Me.lblCat
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(231, 23)
        Me.txtCategory.TabIndex = 0
        '
        'txtRemark
        '
        Me.txtRemark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemark.AutoCap = False
        Me.txtRemark.AutoTab = True
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Location = New System.Drawing.Point(629, 364)
        Me.txtRemark.Multiline = True
        Me.txtRemark.MyLabel = Me.lblRemark
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemark.Size = New System.Drawing.Size(163, 41)
        Me.txtRemark.TabIndex = 13
        '
        'txtCompany
        '
        Me.txtCompany.AutoCap = True
        Me.txtCompany.AutoTab = True
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Location = New System.Drawing.Point(133, 164)
        Me.txtCompany.MyLabel = Me.lblBusiName
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(269, 21)
        Me.txtCompany.TabIndex = 6
        '
        'txtHonorific
        '
        Me.txtHonorific.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtHonorific.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtHonorific.DefaultValue = CType(1, Long)
        Me.txtHonorific.EndOFListRequired = False
        Me.txtHonorific.FormattingEnabled = True
        Me.txtHonorific.Location = New System.Drawing.Point(133, 43)
        Me.txtHonorific.MyLabel = Me.lblHonorific
        Me.txtHonorific.Name = "txtHonorific"
        Me.txtHonorific.Size = New System.Drawing.Size(123, 23)
        Me.txtHonorific.TabIndex = 1
        '
        'lblHonorific
        '
        Me.lblHonorific.AutoSize = True
        Me.lblHonorific.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHonorific.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHonorific.Location = New System.Drawing.Point(11, 48)
        Me.lblHonorific.Name = "lblHonorific"
        Me.lblHonorific.Size = New System.Drawing.Size(58, 13)
        Me.lblHonorific.TabIndex = 2516
        Me.lblHonorific.Text = "Honorific"
        '
        'txtAccCode
        '
        Me.txtAccCode.AutoCap = False
        Me.txtAccCode.AutoTab = True
        Me.txtAccCode.BackColor = System.Drawing.Color.White
        Me.txtAccCode.Location = New System.Drawing.Point(133, 104)
        Me.txtAccCode.MyLabel = Me.lblUID
        Me.txtAccCode.Name = "txtAccCode"
        Me.txtAccCode.Size = New System.Drawing.Size(224, 21)
        Me.txtAccCode.TabIndex = 3
        '
        'txtMaritalStatus
        '
        Me.txtMaritalStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtMaritalStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtMaritalStatus.DefaultValue = CType(1, Long)
        Me.txtMaritalStatus.EndOFListRequired = False
        Me.txtMaritalStatus.FormattingEnabled = True
        Me.txtMaritalStatus.Location = New System.Drawing.Point(321, 133)
        Me.txtMaritalStatus.MyLabel = Me.lblMariSt
        Me.txtMaritalStatus.Name = "txtMaritalStatus"
        Me.txtMaritalStatus.Size = New System.Drawing.Size(81, 23)
        Me.txtMaritalStatus.TabIndex = 5
        '
        'txtAddress
        '
        Me.txtAddress.AutoCap = False
        Me.txtAddress.AutoTab = True
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Location = New System.Drawing.Point(133, 193)
        Me.txtAddress.Multiline = True
        Me.txtAddress.MyLabel = Me.lblAddress
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(269, 60)
        Me.txtAddress.TabIndex = 7
        '
        'txtGender
        '
        Me.txtGender.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtGender.DefaultValue = CType(1, Long)
        Me.txtGender.EndOFListRequired = False
        Me.txtGender.FormattingEnabled = True
        Me.txtGender.Location = New System.Drawing.Point(133, 133)
        Me.txtGender.MyLabel = Me.lblGender
        Me.txtGender.Name = "txtGender"
        Me.txtGender.Size = New System.Drawing.Size(91, 23)
        Me.txtGender.TabIndex = 4
        '
        'txtContact
        '
        Me.txtContact.AutoCap = False
        Me.txtContact.AutoTab = True
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.Location = New System.Drawing.Point(130, 261)
        Me.txtContact.MyLabel = Me.lblContact
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(269, 21)
        Me.txtContact.TabIndex = 8
        '
        'txtMobile
        '
        Me.txtMobile.AutoCap = False
        Me.txtMobile.AutoTab = True
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Location = New System.Drawing.Point(130, 290)
        Me.txtMobile.MyLabel = Me.lblMobile
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(269, 21)
        Me.txtMobile.TabIndex = 9
        '
        'txtCountry
        '
        Me.txtCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCountry.DefaultValue = CType(0, Long)
        Me.txtCountry.EndOFListRequired = False
        Me.txtCountry.FormattingEnabled = True
        Me.txtCountry.Location = New System.Drawing.Point(133, 392)
        Me.txtCountry.MyLabel = Me.lblCountry
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(234, 23)
        Me.txtCountry.TabIndex = 8
        Me.txtCountry.Visible = False
        '
        'txtCity
        '
        Me.txtCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCity.DefaultValue = CType(0, Long)
        Me.txtCity.EndOFListRequired = False
        Me.txtCity.FormattingEnabled = True
        Me.txtCity.Location = New System.Drawing.Point(133, 454)
        Me.txtCity.MyLabel = Me.lblCity
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(234, 23)
        Me.txtCity.TabIndex = 10
        Me.txtCity.Visible = False
        '
        'txtState
        '
        Me.txtState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtState.DefaultValue = CType(0, Long)
        Me.txtState.EndOFListRequired = False
        Me.txtState.FormattingEnabled = True
        Me.txtState.Location = New System.Drawing.Point(133, 423)
        Me.txtState.MyLabel = Me.lblState
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(234, 23)
        Me.txtState.TabIndex = 9
        Me.txtState.Visible = False
        '
        'txtEmail
        '
        Me.txtEmail.AutoCap = False
        Me.txtEmail.AutoTab = True
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(130, 319)
        Me.txtEmail.MyLabel = Me.lblEmail
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(269, 21)
        Me.txtEmail.TabIndex = 10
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
        Me.cmdCancel.Location = New System.Drawing.Point(708, 472)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 30)
        Me.cmdCancel.TabIndex = 48
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = System.Drawing.Color.White
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdDelete.Image = My.Resources.icons.Delete16
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(531, 472)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(85, 30)
        Me.cmdDelete.TabIndex = 42
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdSave.Image = My.Resources.icons.Save16
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(440, 472)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 30)
        Me.cmdSave.TabIndex = 16
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'picCustomer
        '
        Me.picCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCustomer.BackColor = System.Drawing.Color.White
        Me.picCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCustomer.Location = New System.Drawing.Point(530, 50)
        Me.picCustomer.Name = "picCustomer"
        Me.picCustomer.Size = New System.Drawing.Size(262, 212)
        Me.picCustomer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCustomer.TabIndex = 23
        Me.picCustomer.TabStop = False
        '
        'txtDOB
        '
        Me.txtDOB.AutoCap = False
        Me.txtDOB.AutoTab = True
        Me.txtDOB.BackColor = System.Drawing.Color.White
        Me.txtDOB.Location = New System.Drawing.Point(130, 347)
        Me.txtDOB.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.txtDOB.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.txtDOB.MyLabel = Me.lblDOB
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(269, 21)
        Me.txtDOB.TabIndex = 11
        Me.txtDOB.Value = Nothing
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
        Me.cmdConfig.Location = New System.Drawing.Point(622, 473)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(80, 29)
        Me.cmdConfig.TabIndex = 2513
        Me.cmdConfig.Text = "&Config"
        Me.cmdConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfig.UseVisualStyleBackColor = True
        '
        'lblOpBalDiff
        '
        Me.lblOpBalDiff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOpBalDiff.BackColor = System.Drawing.Color.Transparent
        Me.lblOpBalDiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpBalDiff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOpBalDiff.Location = New System.Drawing.Point(684, 9)
        Me.lblOpBalDiff.Name = "lblOpBalDiff"
        Me.lblOpBalDiff.Size = New System.Drawing.Size(105, 19)
        Me.lblOpBalDiff.TabIndex = 2514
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
        Me.Label2.Location = New System.Drawing.Point(587, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 2515
        Me.Label2.Text = "Dif. in Op. Bal."
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartWebcamToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(168, 26)
        '
        'StartWebcamToolStripMenuItem
        '
        Me.StartWebcamToolStripMenuItem.Name = "StartWebcamToolStripMenuItem"
        Me.StartWebcamToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.StartWebcamToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.StartWebcamToolStripMenuItem.Text = "Start Webcam"
        '
        'frmCustomer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(801, 507)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.lblHonorific)
        Me.Controls.Add(Me.lblOpBalDiff)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdConfig)
        Me.Controls.Add(Me.txtDOB)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtAmtType)
        Me.Controls.Add(Me.lblBal)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtOpeningBalance)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.LinkLabel7)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.lblCat)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.lblRemark)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LinkLabel6)
        Me.Controls.Add(Me.txtHonorific)
        Me.Controls.Add(Me.lblBusiName)
        Me.Controls.Add(Me.LinkLabel5)
        Me.Controls.Add(Me.picCustomer)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.txtAccCode)
        Me.Controls.Add(Me.txtMaritalStatus)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.lblUID)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.txtGender)
        Me.Controls.Add(Me.lblMariSt)
        Me.Controls.Add(Me.lnkNewCat)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblDOB)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCustomer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.picCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitle As gbTextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblCat As System.Windows.Forms.Label
    Friend WithEvents txtCategory As gbComboBox
    Friend WithEvents txtHonorific As gbComboBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As gbTextBox
    Friend WithEvents txtGender As gbComboBox
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents txtMaritalStatus As gbComboBox
    Friend WithEvents lblMariSt As System.Windows.Forms.Label
    Friend WithEvents txtContact As gbTextBox
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents txtEmail As gbTextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtMobile As gbTextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents lnkNewCat As System.Windows.Forms.LinkLabel
    Friend WithEvents picCustomer As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtState As gbComboBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtCountry As gbComboBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtCity As gbComboBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtRemark As gbTextBox
    Friend WithEvents lblRemark As System.Windows.Forms.Label
    Friend WithEvents txtAccCode As gbTextBox
    Friend WithEvents lblUID As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtStatus As gbComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdSave As gbButton
    Friend WithEvents txtCompany As gbTextBox
    Friend WithEvents lblBusiName As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As gbButton
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblBal As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents txtOpeningBalance As gbNumBox
    Friend WithEvents txtAmtType As gbComboBox
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents txtDOB As QUATATIX.gbDateBox
    Friend WithEvents cmdConfig As QUATATIX.gbButton
    Friend WithEvents lblOpBalDiff As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHonorific As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StartWebcamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
