<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompany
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompany))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.DlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lnkAddCnt = New System.Windows.Forms.LinkLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDateFormat = New QUATATIX.gbTextBox(Me.components)
        Me.txtcurrencyDecimalPortion = New QUATATIX.gbTextBox(Me.components)
        Me.txtCurrencyFormalName = New QUATATIX.gbTextBox(Me.components)
        Me.txtCurrencySymbol = New QUATATIX.gbTextBox(Me.components)
        Me.txtCulture = New QUATATIX.gbComboBox(Me.components)
        Me.txtTitle = New QUATATIX.gbTextBox(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.txtAddress = New QUATATIX.gbTextBox(Me.components)
        Me.cmdSave = New QUATATIX.gbButton(Me.components)
        Me.txtTax_Reg_Num = New QUATATIX.gbTextBox(Me.components)
        Me.txtCountry = New QUATATIX.gbComboBox(Me.components)
        Me.txtContact = New QUATATIX.gbTextBox(Me.components)
        Me.txtWebsite = New QUATATIX.gbTextBox(Me.components)
        Me.txtEmail = New QUATATIX.gbTextBox(Me.components)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Contact"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(20, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Email"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(21, 231)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Website"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(21, 258)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Tax Reg. Num."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(415, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 15)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Currency Symbol"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(415, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 15)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Currency Formal Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(415, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 15)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Fractional Unit"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.lblCompany.Location = New System.Drawing.Point(20, 51)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(98, 15)
        Me.lblCompany.TabIndex = 20
        Me.lblCompany.Text = "Company Title"
        '
        'picLogo
        '
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLogo.Location = New System.Drawing.Point(590, 229)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(60, 58)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 22
        Me.picLogo.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(587, 290)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(68, 15)
        Me.LinkLabel1.TabIndex = 23
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Select logo"
        '
        'DlgOpen
        '
        Me.DlgOpen.FileName = "OpenFileDialog1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label10.Location = New System.Drawing.Point(15, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 20)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Company Setup"
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.RectangleShape1.Location = New System.Drawing.Point(577, 218)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(198, 93)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(415, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 15)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Country"
        '
        'lnkAddCnt
        '
        Me.lnkAddCnt.AutoSize = True
        Me.lnkAddCnt.Location = New System.Drawing.Point(758, 49)
        Me.lnkAddCnt.Name = "lnkAddCnt"
        Me.lnkAddCnt.Size = New System.Drawing.Size(28, 15)
        Me.lnkAddCnt.TabIndex = 27
        Me.lnkAddCnt.TabStop = True
        Me.lnkAddCnt.Text = "Add"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(415, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 15)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Region Format"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(415, 193)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 15)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Date Format"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(797, 364)
        Me.ShapeContainer1.TabIndex = 28
        Me.ShapeContainer1.TabStop = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(656, 229)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 58)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Select any 1:1 logo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Supported formats:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "png,jpg,gif,bmp"
        '
        'txtDateFormat
        '
        Me.txtDateFormat.AutoCap = False
        Me.txtDateFormat.AutoCompleteCustomSource.AddRange(New String() {"Rs", "€", "£", "¥"})
        Me.txtDateFormat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtDateFormat.AutoTab = True
        Me.txtDateFormat.BackColor = System.Drawing.Color.White
        Me.txtDateFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateFormat.Location = New System.Drawing.Point(575, 187)
        Me.txtDateFormat.MyLabel = Me.Label13
        Me.txtDateFormat.Name = "txtDateFormat"
        Me.txtDateFormat.ReadOnly = True
        Me.txtDateFormat.Size = New System.Drawing.Size(211, 21)
        Me.txtDateFormat.TabIndex = 11
        '
        'txtcurrencyDecimalPortion
        '
        Me.txtcurrencyDecimalPortion.AutoCap = False
        Me.txtcurrencyDecimalPortion.AutoCompleteCustomSource.AddRange(New String() {"Rs", "€", "£", "¥"})
        Me.txtcurrencyDecimalPortion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtcurrencyDecimalPortion.AutoTab = True
        Me.txtcurrencyDecimalPortion.BackColor = System.Drawing.Color.White
        Me.txtcurrencyDecimalPortion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcurrencyDecimalPortion.Location = New System.Drawing.Point(575, 160)
        Me.txtcurrencyDecimalPortion.MyLabel = Me.Label8
        Me.txtcurrencyDecimalPortion.Name = "txtcurrencyDecimalPortion"
        Me.txtcurrencyDecimalPortion.Size = New System.Drawing.Size(211, 21)
        Me.txtcurrencyDecimalPortion.TabIndex = 10
        '
        'txtCurrencyFormalName
        '
        Me.txtCurrencyFormalName.AutoCap = False
        Me.txtCurrencyFormalName.AutoCompleteCustomSource.AddRange(New String() {"Rs", "€", "£", "¥"})
        Me.txtCurrencyFormalName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtCurrencyFormalName.AutoTab = True
        Me.txtCurrencyFormalName.BackColor = System.Drawing.Color.White
        Me.txtCurrencyFormalName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrencyFormalName.Location = New System.Drawing.Point(575, 133)
        Me.txtCurrencyFormalName.MyLabel = Me.Label7
        Me.txtCurrencyFormalName.Name = "txtCurrencyFormalName"
        Me.txtCurrencyFormalName.Size = New System.Drawing.Size(211, 21)
        Me.txtCurrencyFormalName.TabIndex = 9
        '
        'txtCurrencySymbol
        '
        Me.txtCurrencySymbol.AutoCap = False
        Me.txtCurrencySymbol.AutoCompleteCustomSource.AddRange(New String() {"Rs", "€", "£", "¥"})
        Me.txtCurrencySymbol.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtCurrencySymbol.AutoTab = True
        Me.txtCurrencySymbol.BackColor = System.Drawing.Color.White
        Me.txtCurrencySymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrencySymbol.Location = New System.Drawing.Point(575, 106)
        Me.txtCurrencySymbol.MyLabel = Me.Label6
        Me.txtCurrencySymbol.Name = "txtCurrencySymbol"
        Me.txtCurrencySymbol.Size = New System.Drawing.Size(211, 21)
        Me.txtCurrencySymbol.TabIndex = 8
        '
        'txtCulture
        '
        Me.txtCulture.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCulture.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCulture.DefaultValue = CType(0, Long)
        Me.txtCulture.EndOFListRequired = False
        Me.txtCulture.FormattingEnabled = True
        Me.txtCulture.Location = New System.Drawing.Point(575, 75)
        Me.txtCulture.MyLabel = Nothing
        Me.txtCulture.Name = "txtCulture"
        Me.txtCulture.Size = New System.Drawing.Size(211, 23)
        Me.txtCulture.TabIndex = 7
        '
        'txtTitle
        '
        Me.txtTitle.AutoCap = True
        Me.txtTitle.AutoTab = True
        Me.txtTitle.BackColor = System.Drawing.Color.White
        Me.txtTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(128, 48)
        Me.txtTitle.MyLabel = Me.lblCompany
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(268, 21)
        Me.txtTitle.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(676, 319)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(110, 33)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.TabStop = False
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'txtAddress
        '
        Me.txtAddress.AutoCap = False
        Me.txtAddress.AutoTab = True
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(128, 75)
        Me.txtAddress.Multiline = True
        Me.txtAddress.MyLabel = Me.Label1
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(268, 93)
        Me.txtAddress.TabIndex = 1
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(565, 319)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 33)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtTax_Reg_Num
        '
        Me.txtTax_Reg_Num.AutoCap = False
        Me.txtTax_Reg_Num.AutoTab = True
        Me.txtTax_Reg_Num.BackColor = System.Drawing.Color.White
        Me.txtTax_Reg_Num.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTax_Reg_Num.Location = New System.Drawing.Point(128, 255)
        Me.txtTax_Reg_Num.MyLabel = Me.Label5
        Me.txtTax_Reg_Num.Name = "txtTax_Reg_Num"
        Me.txtTax_Reg_Num.Size = New System.Drawing.Size(268, 21)
        Me.txtTax_Reg_Num.TabIndex = 5
        '
        'txtCountry
        '
        Me.txtCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCountry.DefaultValue = CType(0, Long)
        Me.txtCountry.EndOFListRequired = False
        Me.txtCountry.FormattingEnabled = True
        Me.txtCountry.Location = New System.Drawing.Point(575, 46)
        Me.txtCountry.MyLabel = Nothing
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(176, 23)
        Me.txtCountry.TabIndex = 6
        '
        'txtContact
        '
        Me.txtContact.AutoCap = False
        Me.txtContact.AutoTab = True
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact.Location = New System.Drawing.Point(128, 174)
        Me.txtContact.MyLabel = Me.Label2
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(268, 21)
        Me.txtContact.TabIndex = 2
        '
        'txtWebsite
        '
        Me.txtWebsite.AutoCap = False
        Me.txtWebsite.AutoTab = True
        Me.txtWebsite.BackColor = System.Drawing.Color.White
        Me.txtWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsite.Location = New System.Drawing.Point(128, 228)
        Me.txtWebsite.MyLabel = Me.Label4
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(268, 21)
        Me.txtWebsite.TabIndex = 4
        '
        'txtEmail
        '
        Me.txtEmail.AutoCap = False
        Me.txtEmail.AutoTab = True
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(128, 201)
        Me.txtEmail.MyLabel = Me.Label3
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(268, 21)
        Me.txtEmail.TabIndex = 3
        '
        'frmCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(797, 364)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDateFormat)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtcurrencyDecimalPortion)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCurrencyFormalName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCurrencySymbol)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtCulture)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lnkAddCnt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTax_Reg_Num)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompany"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Company Information"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitle As gbTextBox
    Friend WithEvents cmdSave As gbButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As gbTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtContact As gbTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As gbTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWebsite As gbTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTax_Reg_Num As gbTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCurrencySymbol As gbTextBox
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCurrencyFormalName As gbTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcurrencyDecimalPortion As gbTextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents DlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As gbComboBox
    Friend WithEvents lnkAddCnt As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCulture As gbComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDateFormat As gbTextBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
