<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddPosting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddPosting))
        Me.lblPostType = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New QUATATIX.gbNumBox(Me.components)
        Me.txtAmtType = New QUATATIX.gbComboBox(Me.components)
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdOK = New QUATATIX.gbButton(Me.components)
        Me.txtAccount = New QUATATIX.gbDgvCombo(Me.components)
        Me.SuspendLayout()
        '
        'lblPostType
        '
        Me.lblPostType.AutoSize = True
        Me.lblPostType.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblPostType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPostType.Location = New System.Drawing.Point(16, 10)
        Me.lblPostType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPostType.Name = "lblPostType"
        Me.lblPostType.Size = New System.Drawing.Size(40, 15)
        Me.lblPostType.TabIndex = 0
        Me.lblPostType.Text = "Cr/Dr"
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccount.Location = New System.Drawing.Point(96, 9)
        Me.lblAccount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(57, 15)
        Me.lblAccount.TabIndex = 1
        Me.lblAccount.Text = "Account"
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAmount.Location = New System.Drawing.Point(467, 9)
        Me.lblAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(55, 15)
        Me.lblAmount.TabIndex = 2
        Me.lblAmount.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.AllowNegetive = False
        Me.txtAmount.AutoCap = False
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.CurrencySymbol = True
        Me.txtAmount.DecimalPlaces = 2
        Me.txtAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.Location = New System.Drawing.Point(446, 38)
        Me.txtAmount.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAmount.MyLabel = Nothing
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(76, 21)
        Me.txtAmount.TabIndex = 2
        Me.txtAmount.Text = "₹ 0.00"
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtAmtType
        '
        Me.txtAmtType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAmtType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtAmtType.DefaultValue = CType(0, Long)
        Me.txtAmtType.EndOFListRequired = False
        Me.txtAmtType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtType.FormattingEnabled = True
        Me.txtAmtType.Location = New System.Drawing.Point(19, 38)
        Me.txtAmtType.MyLabel = Nothing
        Me.txtAmtType.Name = "txtAmtType"
        Me.txtAmtType.Size = New System.Drawing.Size(74, 23)
        Me.txtAmtType.TabIndex = 0
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblBalance.Location = New System.Drawing.Point(105, 67)
        Me.lblBalance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(32, 13)
        Me.lblBalance.TabIndex = 8
        Me.lblBalance.Text = "0.00"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(436, 67)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(86, 32)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdOK.Image = My.Resources.icons.Ok16
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOK.Location = New System.Drawing.Point(344, 67)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(86, 32)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'txtAccount
        '
        Me.txtAccount.AutoCap = False
        Me.txtAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtAccount.BackColor = System.Drawing.Color.White
        Me.txtAccount.DataSource = Nothing
        Me.txtAccount.DisplayMember = Nothing
        Me.txtAccount.DropDownColor = System.Drawing.Color.AliceBlue
        Me.txtAccount.EndOFListRequired = True
        Me.txtAccount.Location = New System.Drawing.Point(99, 38)
        Me.txtAccount.MyLabel = Nothing
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Records = Nothing
        Me.txtAccount.SelectedItem = Nothing
        Me.txtAccount.Size = New System.Drawing.Size(341, 21)
        Me.txtAccount.TabIndex = 1
        Me.txtAccount.Value = Nothing
        Me.txtAccount.ValueMember = Nothing
        '
        'frmAddPosting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(534, 106)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.txtAmtType)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.lblPostType)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddPosting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Posting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPostType As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmtType As gbComboBox
    Friend WithEvents txtAmount As gbNumBox
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents cmdOK As gbButton
    Friend WithEvents txtAccount As gbDgvCombo
End Class
