<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickFind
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickFind))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtLookIn = New QUATATIX.gbComboBox(Me.components)
        Me.pnlInvoice = New System.Windows.Forms.Panel()
        Me.txtInvoice = New QUATATIX.gbTextBox(Me.components)
        Me.lblInv = New System.Windows.Forms.Label()
        Me.pnlCustomerInfo = New System.Windows.Forms.Panel()
        Me.txtSearch = New QUATATIX.gbTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSearchBy = New QUATATIX.gbComboBox(Me.components)
        Me.lblFindCust = New System.Windows.Forms.Label()
        Me.dgCust = New System.Windows.Forms.DataGridView()
        Me.Title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mobile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.company = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlBarcode = New System.Windows.Forms.Panel()
        Me.txtBarcode = New QUATATIX.gbTextBox(Me.components)
        Me.lblBarcode = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlInvoice.SuspendLayout()
        Me.pnlCustomerInfo.SuspendLayout()
        CType(Me.dgCust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlBarcode.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Look in"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlBarcode)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlInvoice)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlCustomerInfo)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(672, 340)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtLookIn)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(312, 48)
        Me.Panel2.TabIndex = 0
        '
        'txtLookIn
        '
        Me.txtLookIn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtLookIn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtLookIn.DefaultValue = CType(0, Long)
        Me.txtLookIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLookIn.EndOFListRequired = False
        Me.txtLookIn.FormattingEnabled = True
        Me.txtLookIn.Location = New System.Drawing.Point(100, 15)
        Me.txtLookIn.MyLabel = Me.Label1
        Me.txtLookIn.Name = "txtLookIn"
        Me.txtLookIn.Size = New System.Drawing.Size(208, 21)
        Me.txtLookIn.TabIndex = 0
        '
        'pnlInvoice
        '
        Me.pnlInvoice.Controls.Add(Me.Label4)
        Me.pnlInvoice.Controls.Add(Me.txtInvoice)
        Me.pnlInvoice.Controls.Add(Me.lblInv)
        Me.pnlInvoice.Location = New System.Drawing.Point(3, 135)
        Me.pnlInvoice.Name = "pnlInvoice"
        Me.pnlInvoice.Size = New System.Drawing.Size(312, 61)
        Me.pnlInvoice.TabIndex = 2
        Me.pnlInvoice.Visible = False
        '
        'txtInvoice
        '
        Me.txtInvoice.AutoCap = False
        Me.txtInvoice.AutoTab = True
        Me.txtInvoice.BackColor = System.Drawing.Color.White
        Me.txtInvoice.Location = New System.Drawing.Point(91, 33)
        Me.txtInvoice.MyLabel = Me.lblInv
        Me.txtInvoice.Name = "txtInvoice"
        Me.txtInvoice.Size = New System.Drawing.Size(208, 20)
        Me.txtInvoice.TabIndex = 0
        '
        'lblInv
        '
        Me.lblInv.AutoSize = True
        Me.lblInv.Location = New System.Drawing.Point(5, 36)
        Me.lblInv.Name = "lblInv"
        Me.lblInv.Size = New System.Drawing.Size(58, 13)
        Me.lblInv.TabIndex = 3
        Me.lblInv.Text = "Invoice # :"
        '
        'pnlCustomerInfo
        '
        Me.pnlCustomerInfo.Controls.Add(Me.txtSearch)
        Me.pnlCustomerInfo.Controls.Add(Me.txtSearchBy)
        Me.pnlCustomerInfo.Controls.Add(Me.Label2)
        Me.pnlCustomerInfo.Controls.Add(Me.dgCust)
        Me.pnlCustomerInfo.Controls.Add(Me.lblFindCust)
        Me.pnlCustomerInfo.Location = New System.Drawing.Point(321, 3)
        Me.pnlCustomerInfo.Name = "pnlCustomerInfo"
        Me.pnlCustomerInfo.Size = New System.Drawing.Size(622, 188)
        Me.pnlCustomerInfo.TabIndex = 3
        Me.pnlCustomerInfo.Visible = False
        '
        'txtSearch
        '
        Me.txtSearch.AutoCap = False
        Me.txtSearch.AutoTab = True
        Me.txtSearch.BackColor = System.Drawing.Color.White
        Me.txtSearch.Location = New System.Drawing.Point(100, 35)
        Me.txtSearch.MyLabel = Me.Label2
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(188, 20)
        Me.txtSearch.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Search"
        '
        'txtSearchBy
        '
        Me.txtSearchBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSearchBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtSearchBy.DefaultValue = CType(0, Long)
        Me.txtSearchBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSearchBy.EndOFListRequired = False
        Me.txtSearchBy.FormattingEnabled = True
        Me.txtSearchBy.Location = New System.Drawing.Point(100, 8)
        Me.txtSearchBy.MyLabel = Me.lblFindCust
        Me.txtSearchBy.Name = "txtSearchBy"
        Me.txtSearchBy.Size = New System.Drawing.Size(188, 21)
        Me.txtSearchBy.TabIndex = 0
        '
        'lblFindCust
        '
        Me.lblFindCust.AutoSize = True
        Me.lblFindCust.Location = New System.Drawing.Point(9, 10)
        Me.lblFindCust.Name = "lblFindCust"
        Me.lblFindCust.Size = New System.Drawing.Size(44, 13)
        Me.lblFindCust.TabIndex = 5
        Me.lblFindCust.Text = "Find by:"
        '
        'dgCust
        '
        Me.dgCust.AllowUserToAddRows = False
        Me.dgCust.AllowUserToDeleteRows = False
        Me.dgCust.AllowUserToResizeRows = False
        Me.dgCust.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgCust.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCust.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Title, Me.Mobile, Me.barcode, Me.company, Me.Email})
        Me.dgCust.Location = New System.Drawing.Point(4, 61)
        Me.dgCust.Name = "dgCust"
        Me.dgCust.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCust.Size = New System.Drawing.Size(609, 124)
        Me.dgCust.TabIndex = 6
        Me.dgCust.TabStop = False
        '
        'Title
        '
        Me.Title.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Title.DataPropertyName = "Title"
        Me.Title.HeaderText = "Name"
        Me.Title.Name = "Title"
        '
        'Mobile
        '
        Me.Mobile.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Mobile.DataPropertyName = "mobile"
        Me.Mobile.HeaderText = "Mobile"
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Width = 63
        '
        'barcode
        '
        Me.barcode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.barcode.DataPropertyName = "code"
        Me.barcode.HeaderText = "UID"
        Me.barcode.Name = "barcode"
        Me.barcode.Width = 51
        '
        'company
        '
        Me.company.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.company.DataPropertyName = "company"
        Me.company.HeaderText = "Company"
        Me.company.Name = "company"
        Me.company.Width = 76
        '
        'Email
        '
        Me.Email.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Email.DataPropertyName = "email"
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.Width = 57
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdOk)
        Me.Panel1.Location = New System.Drawing.Point(321, 197)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(323, 34)
        Me.Panel1.TabIndex = 4
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(75, 7)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(60, 24)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(9, 7)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(60, 24)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "&Find"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Title"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "mobile"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Mobile"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "barcode"
        Me.DataGridViewTextBoxColumn3.HeaderText = "UID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "company"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "email"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Email"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'pnlBarcode
        '
        Me.pnlBarcode.Controls.Add(Me.Label3)
        Me.pnlBarcode.Controls.Add(Me.txtBarcode)
        Me.pnlBarcode.Controls.Add(Me.lblBarcode)
        Me.pnlBarcode.Location = New System.Drawing.Point(3, 57)
        Me.pnlBarcode.Name = "pnlBarcode"
        Me.pnlBarcode.Size = New System.Drawing.Size(312, 72)
        Me.pnlBarcode.TabIndex = 1
        Me.pnlBarcode.Visible = False
        '
        'txtBarcode
        '
        Me.txtBarcode.AutoCap = False
        Me.txtBarcode.AutoTab = True
        Me.txtBarcode.BackColor = System.Drawing.Color.White
        Me.txtBarcode.Location = New System.Drawing.Point(91, 40)
        Me.txtBarcode.MyLabel = Me.lblBarcode
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(208, 20)
        Me.txtBarcode.TabIndex = 0
        '
        'lblBarcode
        '
        Me.lblBarcode.AutoSize = True
        Me.lblBarcode.Location = New System.Drawing.Point(5, 40)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(58, 13)
        Me.lblBarcode.TabIndex = 3
        Me.lblBarcode.Text = "Invoice # :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Barcode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Manual"
        '
        'frmQuickFind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(672, 340)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuickFind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quick Find"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlInvoice.ResumeLayout(False)
        Me.pnlInvoice.PerformLayout()
        Me.pnlCustomerInfo.ResumeLayout(False)
        Me.pnlCustomerInfo.PerformLayout()
        CType(Me.dgCust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlBarcode.ResumeLayout(False)
        Me.pnlBarcode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlInvoice As System.Windows.Forms.Panel
    Friend WithEvents lblInv As System.Windows.Forms.Label
    Friend WithEvents pnlCustomerInfo As System.Windows.Forms.Panel
    Friend WithEvents lblFindCust As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents dgCust As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLookIn As QUATATIX.gbComboBox
    Friend WithEvents txtInvoice As QUATATIX.gbTextBox
    Friend WithEvents txtSearch As QUATATIX.gbTextBox
    Friend WithEvents txtSearchBy As QUATATIX.gbComboBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mobile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents company As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlBarcode As System.Windows.Forms.Panel
    Friend WithEvents txtBarcode As QUATATIX.gbTextBox
    Friend WithEvents lblBarcode As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
