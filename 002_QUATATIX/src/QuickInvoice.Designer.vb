<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuickInvoice
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuickInvoice))
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.txtInvoice = New System.Windows.Forms.TextBox()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblDelDate = New System.Windows.Forms.Label()
        Me.lblTrialDate = New System.Windows.Forms.Label()
        Me.lnkInvoice = New System.Windows.Forms.LinkLabel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lnkSearch = New System.Windows.Forms.LinkLabel()
        Me.dgItems = New System.Windows.Forms.DataGridView()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInvoice
        '
        Me.lblInvoice.AutoSize = True
        Me.lblInvoice.Location = New System.Drawing.Point(3, 9)
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Size = New System.Drawing.Size(52, 13)
        Me.lblInvoice.TabIndex = 0
        Me.lblInvoice.Text = "Invoice #"
        '
        'txtInvoice
        '
        Me.txtInvoice.Location = New System.Drawing.Point(3, 25)
        Me.txtInvoice.Name = "txtInvoice"
        Me.txtInvoice.Size = New System.Drawing.Size(125, 20)
        Me.txtInvoice.TabIndex = 1
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoEllipsis = True
        Me.lblCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.Color.Navy
        Me.lblCustomer.Location = New System.Drawing.Point(3, 48)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(125, 21)
        Me.lblCustomer.TabIndex = 2
        Me.lblCustomer.Text = "Customer"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(3, 71)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(125, 13)
        Me.lblDate.TabIndex = 3
        Me.lblDate.Text = "Date"
        '
        'lblDelDate
        '
        Me.lblDelDate.Location = New System.Drawing.Point(3, 84)
        Me.lblDelDate.Name = "lblDelDate"
        Me.lblDelDate.Size = New System.Drawing.Size(125, 13)
        Me.lblDelDate.TabIndex = 4
        Me.lblDelDate.Text = "Del Date"
        '
        'lblTrialDate
        '
        Me.lblTrialDate.Location = New System.Drawing.Point(3, 97)
        Me.lblTrialDate.Name = "lblTrialDate"
        Me.lblTrialDate.Size = New System.Drawing.Size(125, 16)
        Me.lblTrialDate.TabIndex = 5
        Me.lblTrialDate.Text = "Trial Date"
        '
        'lnkInvoice
        '
        Me.lnkInvoice.AutoSize = True
        Me.lnkInvoice.Location = New System.Drawing.Point(77, 129)
        Me.lnkInvoice.Name = "lnkInvoice"
        Me.lnkInvoice.Size = New System.Drawing.Size(72, 13)
        Me.lnkInvoice.TabIndex = 7
        Me.lnkInvoice.TabStop = True
        Me.lnkInvoice.Text = "Show Invoice"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblStatus.Location = New System.Drawing.Point(24, 113)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(125, 16)
        Me.lblStatus.TabIndex = 8
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkSearch
        '
        Me.lnkSearch.Image = CType(resources.GetObject("lnkSearch.Image"), System.Drawing.Image)
        Me.lnkSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkSearch.Location = New System.Drawing.Point(130, 21)
        Me.lnkSearch.Name = "lnkSearch"
        Me.lnkSearch.Size = New System.Drawing.Size(26, 26)
        Me.lnkSearch.TabIndex = 10
        '
        'dgItems
        '
        Me.dgItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems.Location = New System.Drawing.Point(5, 150)
        Me.dgItems.Name = "dgItems"
        Me.dgItems.Size = New System.Drawing.Size(149, 129)
        Me.dgItems.TabIndex = 11
        '
        'QuickInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgItems)
        Me.Controls.Add(Me.lnkSearch)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lnkInvoice)
        Me.Controls.Add(Me.lblTrialDate)
        Me.Controls.Add(Me.lblDelDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.txtInvoice)
        Me.Controls.Add(Me.lblInvoice)
        Me.Name = "QuickInvoice"
        Me.Size = New System.Drawing.Size(159, 286)
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents txtInvoice As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblDelDate As System.Windows.Forms.Label
    Friend WithEvents lblTrialDate As System.Windows.Forms.Label
    Friend WithEvents lnkInvoice As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lnkSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents dgItems As System.Windows.Forms.DataGridView

End Class
