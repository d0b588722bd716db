<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDelRecp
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
        Dim Label3 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDelRecp))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.InvoiceDetails = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCurrentDate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dgItems = New System.Windows.Forms.DataGridView()
        Me.GbButton2 = New QUATATIX.gbButton(Me.components)
        Me.lblCustomer = New QUATATIX.gbBoxLabel()
        Me.lblBalance = New QUATATIX.gbBoxLabel()
        Me.txtRemark = New QUATATIX.gbTextBox(Me.components)
        Me.GbButton3 = New QUATATIX.gbButton(Me.components)
        Me.txtReceiptAmount = New QUATATIX.gbNumBox(Me.components)
        Me.txtReceiptAccount = New QUATATIX.gbComboBox(Me.components)
        Me.cmdReceiptNow = New QUATATIX.gbButton(Me.components)
        Me.GbTextBox1 = New QUATATIX.gbTextBox(Me.components)
        Me.txtCustomer = New QUATATIX.gbDgvCombo(Me.components)
        Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.InvoiceDetails.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Label3.Location = New System.Drawing.Point(375, 139)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(233, 13)
        Label3.TabIndex = 2520
        Label3.Text = "Click on balance to view customer's account"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Ivory
        Me.Panel1.Controls.Add(Me.GbTextBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCustomer)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(903, 45)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(409, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "or Invoice #"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Customer"
        '
        'InvoiceDetails
        '
        Me.InvoiceDetails.BackColor = System.Drawing.Color.Ivory
        Me.InvoiceDetails.Controls.Add(Me.dgItems)
        Me.InvoiceDetails.Controls.Add(Me.GroupBox1)
        Me.InvoiceDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InvoiceDetails.Location = New System.Drawing.Point(0, 45)
        Me.InvoiceDetails.Name = "InvoiceDetails"
        Me.InvoiceDetails.Size = New System.Drawing.Size(903, 355)
        Me.InvoiceDetails.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCurrentDate)
        Me.GroupBox1.Controls.Add(Me.GbButton2)
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.Controls.Add(Me.lblCustomer)
        Me.GroupBox1.Controls.Add(Me.lblBalance)
        Me.GroupBox1.Controls.Add(Me.txtRemark)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.GbButton3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtReceiptAmount)
        Me.GroupBox1.Controls.Add(Me.txtReceiptAccount)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmdReceiptNow)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 194)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(903, 161)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Quick Receipt"
        '
        'lblCurrentDate
        '
        Me.lblCurrentDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCurrentDate.AutoSize = True
        Me.lblCurrentDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurrentDate.Location = New System.Drawing.Point(375, 19)
        Me.lblCurrentDate.Name = "lblCurrentDate"
        Me.lblCurrentDate.Size = New System.Drawing.Size(34, 13)
        Me.lblCurrentDate.TabIndex = 2522
        Me.lblCurrentDate.Text = "Date"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 2520
        Me.Label5.Text = "Remark"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 2518
        Me.Label7.Text = "Amount"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.TabIndex = 2516
        Me.Label6.Text = "Receipt Account"
        '
        'dgItems
        '
        Me.dgItems.AllowUserToAddRows = False
        Me.dgItems.AllowUserToDeleteRows = False
        Me.dgItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgItems.BackgroundColor = System.Drawing.Color.White
        Me.dgItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgItems.Location = New System.Drawing.Point(0, 0)
        Me.dgItems.Name = "dgItems"
        Me.dgItems.ReadOnly = True
        Me.dgItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgItems.Size = New System.Drawing.Size(903, 194)
        Me.dgItems.TabIndex = 0
        '
        'GbButton2
        '
        Me.GbButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbButton2.BackColor = System.Drawing.Color.White
        Me.GbButton2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.GbButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.GbButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.GbButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton2.Image = My.Resources.icons.Box_icon
        Me.GbButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton2.Location = New System.Drawing.Point(765, 19)
        Me.GbButton2.Name = "GbButton2"
        Me.GbButton2.Size = New System.Drawing.Size(132, 31)
        Me.GbButton2.TabIndex = 5
        Me.GbButton2.Text = "Mark delivered"
        Me.GbButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton2.UseVisualStyleBackColor = False
        '
        'lblCustomer
        '
        Me.lblCustomer.BackColor = System.Drawing.Color.SlateBlue
        Me.lblCustomer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.Color.White
        Me.lblCustomer.HourBackColor = System.Drawing.Color.Orchid
        Me.lblCustomer.HourForeColor = System.Drawing.Color.White
        Me.lblCustomer.Location = New System.Drawing.Point(376, 43)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Padding = New System.Windows.Forms.Padding(5)
        Me.lblCustomer.Size = New System.Drawing.Size(230, 52)
        Me.lblCustomer.TabIndex = 2521
        Me.lblCustomer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblBalance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.White
        Me.lblBalance.HourBackColor = System.Drawing.Color.Red
        Me.lblBalance.HourForeColor = System.Drawing.Color.White
        Me.lblBalance.Location = New System.Drawing.Point(376, 99)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Padding = New System.Windows.Forms.Padding(5)
        Me.lblBalance.Size = New System.Drawing.Size(230, 40)
        Me.lblBalance.TabIndex = 2519
        Me.lblBalance.Text = "Balance : 0.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRemark
        '
        Me.txtRemark.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtRemark.AutoCap = False
        Me.txtRemark.AutoTab = True
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Location = New System.Drawing.Point(117, 65)
        Me.txtRemark.Multiline = True
        Me.txtRemark.MyLabel = Nothing
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(245, 51)
        Me.txtRemark.TabIndex = 2
        '
        'GbButton3
        '
        Me.GbButton3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GbButton3.BackColor = System.Drawing.Color.White
        Me.GbButton3.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.GbButton3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.GbButton3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.GbButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton3.Image = My.Resources.icons.dollar_icon
        Me.GbButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton3.Location = New System.Drawing.Point(242, 122)
        Me.GbButton3.Name = "GbButton3"
        Me.GbButton3.Size = New System.Drawing.Size(120, 30)
        Me.GbButton3.TabIndex = 2519
        Me.GbButton3.Text = "Print Receipt"
        Me.GbButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton3.UseVisualStyleBackColor = False
        '
        'txtReceiptAmount
        '
        Me.txtReceiptAmount.AllowNegetive = True
        Me.txtReceiptAmount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtReceiptAmount.AutoCap = False
        Me.txtReceiptAmount.AutoTab = True
        Me.txtReceiptAmount.BackColor = System.Drawing.Color.White
        Me.txtReceiptAmount.CurrencySymbol = True
        Me.txtReceiptAmount.DecimalPlaces = 2
        Me.txtReceiptAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptAmount.Location = New System.Drawing.Point(117, 43)
        Me.txtReceiptAmount.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtReceiptAmount.MyLabel = Nothing
        Me.txtReceiptAmount.Name = "txtReceiptAmount"
        Me.txtReceiptAmount.Size = New System.Drawing.Size(245, 20)
        Me.txtReceiptAmount.TabIndex = 1
        Me.txtReceiptAmount.Text = "₹ 0.00"
        Me.txtReceiptAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtReceiptAmount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtReceiptAccount
        '
        Me.txtReceiptAccount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtReceiptAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReceiptAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtReceiptAccount.DefaultValue = 0
        Me.txtReceiptAccount.EndOFListRequired = False
        Me.txtReceiptAccount.FormattingEnabled = True
        Me.txtReceiptAccount.Items.AddRange(New Object() {"Items and Services", "Items Only", "Services Only"})
        Me.txtReceiptAccount.Location = New System.Drawing.Point(117, 19)
        Me.txtReceiptAccount.MyLabel = Nothing
        Me.txtReceiptAccount.Name = "txtReceiptAccount"
        Me.txtReceiptAccount.Size = New System.Drawing.Size(245, 21)
        Me.txtReceiptAccount.TabIndex = 0
        '
        'cmdReceiptNow
        '
        Me.cmdReceiptNow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdReceiptNow.BackColor = System.Drawing.Color.White
        Me.cmdReceiptNow.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdReceiptNow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdReceiptNow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdReceiptNow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReceiptNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReceiptNow.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdReceiptNow.Image = My.Resources.icons.dollar_icon
        Me.cmdReceiptNow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdReceiptNow.Location = New System.Drawing.Point(117, 122)
        Me.cmdReceiptNow.Name = "cmdReceiptNow"
        Me.cmdReceiptNow.Size = New System.Drawing.Size(119, 33)
        Me.cmdReceiptNow.TabIndex = 3
        Me.cmdReceiptNow.Text = "Make Receipt"
        Me.cmdReceiptNow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdReceiptNow.UseVisualStyleBackColor = False
        '
        'GbTextBox1
        '
        Me.GbTextBox1.AutoCap = False
        Me.GbTextBox1.AutoTab = True
        Me.GbTextBox1.BackColor = System.Drawing.Color.White
        Me.GbTextBox1.Location = New System.Drawing.Point(491, 10)
        Me.GbTextBox1.MyLabel = Nothing
        Me.GbTextBox1.Name = "GbTextBox1"
        Me.GbTextBox1.Size = New System.Drawing.Size(127, 20)
        Me.GbTextBox1.TabIndex = 1
        Me.GbTextBox1.TabStop = False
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
        Me.txtCustomer.Location = New System.Drawing.Point(79, 10)
        Me.txtCustomer.MyLabel = Nothing
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Records = Nothing
        Me.txtCustomer.SelectedItem = Nothing
        Me.txtCustomer.Size = New System.Drawing.Size(324, 20)
        Me.txtCustomer.TabIndex = 0
        Me.txtCustomer.Value = Nothing
        Me.txtCustomer.ValueMember = Nothing
        '
        'frmDelRecp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 400)
        Me.Controls.Add(Me.InvoiceDetails)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDelRecp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Delivery and receipt"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.InvoiceDetails.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomer As gbDgvCombo
    Friend WithEvents GbTextBox1 As gbTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents InvoiceDetails As System.Windows.Forms.Panel
    Friend WithEvents dgItems As System.Windows.Forms.DataGridView
    Friend WithEvents cmdReceiptNow As gbButton
    Friend WithEvents GbButton2 As gbButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReceiptAmount As gbNumBox
    Friend WithEvents txtReceiptAccount As gbComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblBalance As gbBoxLabel
    Friend WithEvents GbButton3 As gbButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCustomer As gbBoxLabel
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRemark As gbTextBox
    Friend WithEvents lblCurrentDate As System.Windows.Forms.Label
End Class
