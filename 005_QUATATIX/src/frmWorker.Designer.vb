<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorker))
        Me.lblDOB = New System.Windows.Forms.Label()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.txtAccountCode = New gbControls.gbTextBox(Me.components)
        Me.lblAccCode = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.txtCity = New gbControls.gbComboBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtState = New gbControls.gbComboBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCountry = New gbControls.gbComboBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmail = New gbControls.gbTextBox(Me.components)
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtMobile = New gbControls.gbTextBox(Me.components)
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.txtContact = New gbControls.gbTextBox(Me.components)
        Me.lblContact = New System.Windows.Forms.Label()
        Me.txtMaritalStatus = New gbControls.gbComboBox(Me.components)
        Me.lblMariSt = New System.Windows.Forms.Label()
        Me.txtGender = New gbControls.gbComboBox(Me.components)
        Me.lblGender = New System.Windows.Forms.Label()
        Me.txtAddress = New gbControls.gbTextBox(Me.components)
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtHonorific = New gbControls.gbComboBox(Me.components)
        Me.txtCategory = New gbControls.gbComboBox(Me.components)
        Me.lblCat = New System.Windows.Forms.Label()
        Me.txtTitle = New gbControls.gbTextBox(Me.components)
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkClearImage = New System.Windows.Forms.LinkLabel()
        Me.lnkWebCam = New System.Windows.Forms.LinkLabel()
        Me.txtAmtType = New gbControls.gbComboBox(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblBal = New System.Windows.Forms.Label()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.txtOpeningBalance = New gbControls.gbNumBox(Me.components)
        Me.txtStatus = New gbControls.gbComboBox(Me.components)
        Me.txtRemark = New gbControls.gbTextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picWorker = New System.Windows.Forms.PictureBox()
        Me.cmdSave = New gbControls.gbButton(Me.components)
        Me.cmdCancel = New gbControls.gbButton(Me.components)
        Me.txtDOB = New gbControls.gbDateBox(Me.components)
        Me.lblHonorific = New System.Windows.Forms.Label()
        Me.cmdConfig = New gbControls.gbButton(Me.components)
        Me.cmdDelete = New gbControls.gbButton(Me.components)
        CType(Me.picWorker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.Location = New System.Drawing.Point(19, 309)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(79, 13)
        Me.lblDOB.TabIndex = 67
        Me.lblDOB.Text = "Date of Birth"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(413, 100)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(35, 13)
        Me.LinkLabel6.TabIndex = 83
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Reset"
        '
        'txtAccountCode
        '
        Me.txtAccountCode.AutoCap = False
        Me.txtAccountCode.AutoTab = True
        Me.txtAccountCode.BackColor = System.Drawing.Color.White
        Me.txtAccountCode.Location = New System.Drawing.Point(135, 96)
        Me.txtAccountCode.MyLabel = Me.lblAccCode
        Me.txtAccountCode.Name = "txtAccountCode"
        Me.txtAccountCode.Size = New System.Drawing.Size(242, 20)
        Me.txtAccountCode.TabIndex = 3
        '
        'lblAccCode
        '
        Me.lblAccCode.AutoSize = True
        Me.lblAccCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccCode.Location = New System.Drawing.Point(19, 100)
        Me.lblAccCode.Name = "lblAccCode"
        Me.lblAccCode.Size = New System.Drawing.Size(87, 13)
        Me.lblAccCode.TabIndex = 82
        Me.lblAccCode.Text = "Account Code"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(402, 493)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(29, 13)
        Me.LinkLabel5.TabIndex = 80
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "New"
        Me.LinkLabel5.Visible = False
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(402, 464)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(29, 13)
        Me.LinkLabel4.TabIndex = 79
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "New"
        Me.LinkLabel4.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(402, 432)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(29, 13)
        Me.LinkLabel3.TabIndex = 78
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "New"
        Me.LinkLabel3.Visible = False
        '
        'txtCity
        '
        Me.txtCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCity.DefaultValue = CType(0, Long)
        Me.txtCity.EndOFListRequired = False
        Me.txtCity.FormattingEnabled = True
        Me.txtCity.Location = New System.Drawing.Point(116, 420)
        Me.txtCity.MyLabel = Me.Label4
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(261, 21)
        Me.txtCity.TabIndex = 9
        Me.txtCity.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 423)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "City"
        Me.Label4.Visible = False
        '
        'txtState
        '
        Me.txtState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtState.DefaultValue = CType(0, Long)
        Me.txtState.EndOFListRequired = False
        Me.txtState.FormattingEnabled = True
        Me.txtState.Location = New System.Drawing.Point(116, 391)
        Me.txtState.MyLabel = Me.Label3
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(261, 21)
        Me.txtState.TabIndex = 8
        Me.txtState.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 393)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "State"
        Me.Label3.Visible = False
        '
        'txtCountry
        '
        Me.txtCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCountry.DefaultValue = CType(0, Long)
        Me.txtCountry.EndOFListRequired = False
        Me.txtCountry.FormattingEnabled = True
        Me.txtCountry.Location = New System.Drawing.Point(116, 359)
        Me.txtCountry.MyLabel = Me.Label2
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(261, 21)
        Me.txtCountry.TabIndex = 7
        Me.txtCountry.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 361)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Country"
        Me.Label2.Visible = False
        '
        'txtEmail
        '
        Me.txtEmail.AutoCap = False
        Me.txtEmail.AutoTab = True
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(135, 276)
        Me.txtEmail.MyLabel = Me.lblEmail
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(318, 20)
        Me.txtEmail.TabIndex = 9
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(19, 280)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(37, 13)
        Me.lblEmail.TabIndex = 65
        Me.lblEmail.Text = "Email"
        '
        'txtMobile
        '
        Me.txtMobile.AutoCap = False
        Me.txtMobile.AutoTab = True
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Location = New System.Drawing.Point(135, 249)
        Me.txtMobile.MyLabel = Me.lblMobile
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(318, 20)
        Me.txtMobile.TabIndex = 8
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(19, 252)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(44, 13)
        Me.lblMobile.TabIndex = 62
        Me.lblMobile.Text = "Mobile"
        '
        'txtContact
        '
        Me.txtContact.AutoCap = False
        Me.txtContact.AutoTab = True
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.Location = New System.Drawing.Point(135, 222)
        Me.txtContact.MyLabel = Me.lblContact
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(316, 20)
        Me.txtContact.TabIndex = 7
        '
        'lblContact
        '
        Me.lblContact.AutoSize = True
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.Location = New System.Drawing.Point(19, 225)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(51, 13)
        Me.lblContact.TabIndex = 60
        Me.lblContact.Text = "Contact"
        '
        'txtMaritalStatus
        '
        Me.txtMaritalStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtMaritalStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtMaritalStatus.DefaultValue = CType(1, Long)
        Me.txtMaritalStatus.EndOFListRequired = False
        Me.txtMaritalStatus.FormattingEnabled = True
        Me.txtMaritalStatus.Location = New System.Drawing.Point(333, 122)
        Me.txtMaritalStatus.MyLabel = Me.lblMariSt
        Me.txtMaritalStatus.Name = "txtMaritalStatus"
        Me.txtMaritalStatus.Size = New System.Drawing.Size(115, 21)
        Me.txtMaritalStatus.TabIndex = 5
        '
        'lblMariSt
        '
        Me.lblMariSt.AutoSize = True
        Me.lblMariSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMariSt.Location = New System.Drawing.Point(242, 125)
        Me.lblMariSt.Name = "lblMariSt"
        Me.lblMariSt.Size = New System.Drawing.Size(85, 13)
        Me.lblMariSt.TabIndex = 56
        Me.lblMariSt.Text = "Marital Status"
        '
        'txtGender
        '
        Me.txtGender.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtGender.DefaultValue = CType(1, Long)
        Me.txtGender.EndOFListRequired = False
        Me.txtGender.FormattingEnabled = True
        Me.txtGender.Location = New System.Drawing.Point(135, 122)
        Me.txtGender.MyLabel = Me.lblGender
        Me.txtGender.Name = "txtGender"
        Me.txtGender.Size = New System.Drawing.Size(101, 21)
        Me.txtGender.TabIndex = 4
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGender.Location = New System.Drawing.Point(19, 125)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(48, 13)
        Me.lblGender.TabIndex = 53
        Me.lblGender.Text = "Gender"
        '
        'txtAddress
        '
        Me.txtAddress.AutoCap = False
        Me.txtAddress.AutoTab = True
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Location = New System.Drawing.Point(135, 149)
        Me.txtAddress.Multiline = True
        Me.txtAddress.MyLabel = Me.lblAddress
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(315, 60)
        Me.txtAddress.TabIndex = 6
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(19, 152)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(52, 13)
        Me.lblAddress.TabIndex = 50
        Me.lblAddress.Text = "Address"
        '
        'txtHonorific
        '
        Me.txtHonorific.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtHonorific.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtHonorific.DefaultValue = CType(1, Long)
        Me.txtHonorific.EndOFListRequired = False
        Me.txtHonorific.FormattingEnabled = True
        Me.txtHonorific.Location = New System.Drawing.Point(135, 42)
        Me.txtHonorific.MyLabel = Nothing
        Me.txtHonorific.Name = "txtHonorific"
        Me.txtHonorific.Size = New System.Drawing.Size(125, 21)
        Me.txtHonorific.TabIndex = 1
        '
        'txtCategory
        '
        Me.txtCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCategory.DefaultValue = CType(0, Long)
        Me.txtCategory.EndOFListRequired = False
        Me.txtCategory.FormattingEnabled = True
        Me.txtCategory.Location = New System.Drawing.Point(135, 15)
        Me.txtCategory.MyLabel = Me.lblCat
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(125, 21)
        Me.txtCategory.TabIndex = 0
        '
        'lblCat
        '
        Me.lblCat.AutoSize = True
        Me.lblCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat.Location = New System.Drawing.Point(19, 18)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.Size = New System.Drawing.Size(57, 13)
        Me.lblCat.TabIndex = 45
        Me.lblCat.Text = "Category"
        '
        'txtTitle
        '
        Me.txtTitle.AutoCap = True
        Me.txtTitle.AutoTab = True
        Me.txtTitle.BackColor = System.Drawing.Color.White
        Me.txtTitle.Location = New System.Drawing.Point(135, 69)
        Me.txtTitle.MyLabel = Me.lblTitle
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(313, 20)
        Me.txtTitle.TabIndex = 2
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(19, 73)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(32, 13)
        Me.lblTitle.TabIndex = 42
        Me.lblTitle.Text = "Title"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(608, 273)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabel1.TabIndex = 85
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Select Image"
        '
        'lnkClearImage
        '
        Me.lnkClearImage.AutoSize = True
        Me.lnkClearImage.Location = New System.Drawing.Point(693, 273)
        Me.lnkClearImage.Name = "lnkClearImage"
        Me.lnkClearImage.Size = New System.Drawing.Size(63, 13)
        Me.lnkClearImage.TabIndex = 86
        Me.lnkClearImage.TabStop = True
        Me.lnkClearImage.Text = "Clear Image"
        '
        'lnkWebCam
        '
        Me.lnkWebCam.AutoSize = True
        Me.lnkWebCam.Location = New System.Drawing.Point(514, 272)
        Me.lnkWebCam.Name = "lnkWebCam"
        Me.lnkWebCam.Size = New System.Drawing.Size(76, 13)
        Me.lnkWebCam.TabIndex = 87
        Me.lnkWebCam.TabStop = True
        Me.lnkWebCam.Text = "From Webcam"
        '
        'txtAmtType
        '
        Me.txtAmtType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAmtType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtAmtType.DefaultValue = CType(1, Long)
        Me.txtAmtType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtAmtType.EndOFListRequired = False
        Me.txtAmtType.FormattingEnabled = True
        Me.txtAmtType.Location = New System.Drawing.Point(703, 379)
        Me.txtAmtType.MyLabel = Me.Label10
        Me.txtAmtType.Name = "txtAmtType"
        Me.txtAmtType.Size = New System.Drawing.Size(53, 21)
        Me.txtAmtType.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(491, 305)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "Status"
        '
        'lblBal
        '
        Me.lblBal.AutoSize = True
        Me.lblBal.BackColor = System.Drawing.Color.Transparent
        Me.lblBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBal.ForeColor = System.Drawing.Color.Black
        Me.lblBal.Location = New System.Drawing.Point(491, 382)
        Me.lblBal.Name = "lblBal"
        Me.lblBal.Size = New System.Drawing.Size(73, 13)
        Me.lblBal.TabIndex = 95
        Me.lblBal.Text = "Op Balance"
        '
        'lblStartDate
        '
        Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartDate.Location = New System.Drawing.Point(669, 405)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(87, 20)
        Me.lblStartDate.TabIndex = 96
        Me.lblStartDate.Text = "Date"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOpeningBalance
        '
        Me.txtOpeningBalance.AllowNegetive = False
        Me.txtOpeningBalance.AutoCap = False
        Me.txtOpeningBalance.AutoTab = True
        Me.txtOpeningBalance.BackColor = System.Drawing.Color.White
        Me.txtOpeningBalance.CurrencySymbol = True
        Me.txtOpeningBalance.DecimalPlaces = 0
        Me.txtOpeningBalance.Location = New System.Drawing.Point(593, 381)
        Me.txtOpeningBalance.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOpeningBalance.MyLabel = Nothing
        Me.txtOpeningBalance.Name = "txtOpeningBalance"
        Me.txtOpeningBalance.Size = New System.Drawing.Size(104, 20)
        Me.txtOpeningBalance.TabIndex = 13
        Me.txtOpeningBalance.Text = "₹ 0"
        Me.txtOpeningBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOpeningBalance.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtStatus
        '
        Me.txtStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtStatus.DefaultValue = CType(1, Long)
        Me.txtStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtStatus.EndOFListRequired = False
        Me.txtStatus.FormattingEnabled = True
        Me.txtStatus.Location = New System.Drawing.Point(567, 301)
        Me.txtStatus.MyLabel = Me.Label10
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(189, 21)
        Me.txtStatus.TabIndex = 11
        '
        'txtRemark
        '
        Me.txtRemark.AutoCap = False
        Me.txtRemark.AutoTab = True
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Location = New System.Drawing.Point(567, 332)
        Me.txtRemark.Multiline = True
        Me.txtRemark.MyLabel = Me.Label5
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemark.Size = New System.Drawing.Size(189, 41)
        Me.txtRemark.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(491, 346)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = "Remark"
        '
        'picWorker
        '
        Me.picWorker.BackColor = System.Drawing.Color.WhiteSmoke
        Me.picWorker.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWorker.Location = New System.Drawing.Point(517, 18)
        Me.picWorker.Name = "picWorker"
        Me.picWorker.Size = New System.Drawing.Size(239, 248)
        Me.picWorker.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picWorker.TabIndex = 92
        Me.picWorker.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdSave.Image = My.Resources.icons.Save16
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(403, 429)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 30)
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(672, 428)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 30)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'txtDOB
        '
        Me.txtDOB.AutoCap = False
        Me.txtDOB.AutoTab = True
        Me.txtDOB.BackColor = System.Drawing.Color.White
        Me.txtDOB.Location = New System.Drawing.Point(135, 305)
        Me.txtDOB.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.txtDOB.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.txtDOB.MyLabel = Nothing
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(155, 20)
        Me.txtDOB.TabIndex = 10
        Me.txtDOB.Value = Nothing
        '
        'lblHonorific
        '
        Me.lblHonorific.AutoSize = True
        Me.lblHonorific.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHonorific.Location = New System.Drawing.Point(19, 46)
        Me.lblHonorific.Name = "lblHonorific"
        Me.lblHonorific.Size = New System.Drawing.Size(58, 13)
        Me.lblHonorific.TabIndex = 97
        Me.lblHonorific.Text = "Honorific"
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
        Me.cmdConfig.Location = New System.Drawing.Point(586, 429)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(80, 29)
        Me.cmdConfig.TabIndex = 2515
        Me.cmdConfig.Text = "&Config"
        Me.cmdConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfig.UseVisualStyleBackColor = True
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
        Me.cmdDelete.Location = New System.Drawing.Point(494, 429)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(85, 30)
        Me.cmdDelete.TabIndex = 2514
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'frmWorker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(769, 467)
        Me.Controls.Add(Me.cmdConfig)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.lblHonorific)
        Me.Controls.Add(Me.txtDOB)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtAmtType)
        Me.Controls.Add(Me.lblBal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.txtOpeningBalance)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.picWorker)
        Me.Controls.Add(Me.lnkWebCam)
        Me.Controls.Add(Me.lnkClearImage)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LinkLabel6)
        Me.Controls.Add(Me.txtAccountCode)
        Me.Controls.Add(Me.lblAccCode)
        Me.Controls.Add(Me.LinkLabel5)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDOB)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.txtMaritalStatus)
        Me.Controls.Add(Me.lblMariSt)
        Me.Controls.Add(Me.txtGender)
        Me.Controls.Add(Me.lblGender)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtHonorific)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.lblCat)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Worker"
        CType(Me.picWorker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAccountCode As gbControls.gbTextBox
    Friend WithEvents lblAccCode As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCity As gbControls.gbComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtState As gbControls.gbComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As gbControls.gbComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As gbControls.gbTextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtMobile As gbControls.gbTextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtContact As gbControls.gbTextBox
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents txtMaritalStatus As gbControls.gbComboBox
    Friend WithEvents lblMariSt As System.Windows.Forms.Label
    Friend WithEvents txtGender As gbControls.gbComboBox
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents txtAddress As gbControls.gbTextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtHonorific As gbControls.gbComboBox
    Friend WithEvents txtCategory As gbControls.gbComboBox
    Friend WithEvents lblCat As System.Windows.Forms.Label
    Friend WithEvents txtTitle As gbControls.gbTextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkClearImage As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkWebCam As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAmtType As gbControls.gbComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblBal As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents txtOpeningBalance As gbControls.gbNumBox
    Friend WithEvents txtStatus As gbControls.gbComboBox
    Friend WithEvents txtRemark As gbControls.gbTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picWorker As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSave As gbControls.gbButton
    Friend WithEvents cmdCancel As gbControls.gbButton
    Friend WithEvents txtDOB As gbControls.gbDateBox
    Friend WithEvents lblHonorific As System.Windows.Forms.Label
    Friend WithEvents cmdConfig As gbControls.gbButton
    Friend WithEvents cmdDelete As gbControls.gbButton
End Class
