<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVoucherRegister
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
        Dim QuickFindReport1 As QuickFindReport = New QuickFindReport()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVoucherRegister))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblPeriod = New System.Windows.Forms.Label()
        Me.cmdPrint = New gbButton(Me.components)
        Me.cmdCancel = New gbButton(Me.components)
        Me.cmdGenerate = New gbButton(Me.components)
        Me.lblReportCaption = New System.Windows.Forms.Label()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.dgRecords = New gbDataGrid()
        Me.QuickFindReportDialog1 = New QuickFindReportDialog(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblPeriod)
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdGenerate)
        Me.Panel1.Controls.Add(Me.lblReportCaption)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(834, 60)
        Me.Panel1.TabIndex = 11
        '
        'lblPeriod
        '
        Me.lblPeriod.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPeriod.AutoSize = True
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeriod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPeriod.Location = New System.Drawing.Point(180, 24)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(10, 13)
        Me.lblPeriod.TabIndex = 13
        Me.lblPeriod.Text = "-"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdPrint.BackColor = System.Drawing.Color.White
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdPrint.Image = My.Resources.icons.print16
        Me.cmdPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPrint.Location = New System.Drawing.Point(671, 18)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(74, 30)
        Me.cmdPrint.TabIndex = 12
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPrint.UseVisualStyleBackColor = True
        Me.cmdPrint.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(751, 18)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(74, 30)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdGenerate
        '
        Me.cmdGenerate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdGenerate.BackColor = System.Drawing.Color.White
        Me.cmdGenerate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenerate.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdGenerate.Image = My.Resources.icons.Done_icon
        Me.cmdGenerate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGenerate.Location = New System.Drawing.Point(536, 18)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(129, 30)
        Me.cmdGenerate.TabIndex = 9
        Me.cmdGenerate.Text = "&Generate Report"
        Me.cmdGenerate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdGenerate.UseVisualStyleBackColor = True
        '
        'lblReportCaption
        '
        Me.lblReportCaption.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblReportCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportCaption.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblReportCaption.Image = CType(resources.GetObject("lblReportCaption.Image"), System.Drawing.Image)
        Me.lblReportCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblReportCaption.Location = New System.Drawing.Point(12, 13)
        Me.lblReportCaption.Name = "lblReportCaption"
        Me.lblReportCaption.Size = New System.Drawing.Size(162, 35)
        Me.lblReportCaption.TabIndex = 5
        Me.lblReportCaption.Text = "Voucher Register"
        Me.lblReportCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "Done-icon.png")
        Me.imgList.Images.SetKeyName(1, "Not Done.png")
        '
        'dgRecords
        '
        Me.dgRecords.DataSource = Nothing
        Me.dgRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRecords.GridBackColor = System.Drawing.Color.White
        Me.dgRecords.Location = New System.Drawing.Point(0, 60)
        Me.dgRecords.Name = "dgRecords"
        Me.dgRecords.Size = New System.Drawing.Size(834, 434)
        Me.dgRecords.SummaaryBackColor = System.Drawing.Color.LightSkyBlue
        Me.dgRecords.SummaryFont = Nothing
        Me.dgRecords.SummaryForeColor = System.Drawing.Color.Black
        Me.dgRecords.SumRowHeader = "SUM"
        Me.dgRecords.TabIndex = 0
        '
        'QuickFindReportDialog1
        '
        Me.QuickFindReportDialog1.CustomersDatasource = Nothing
        QuickFindReport1.CustomerID = 0
        QuickFindReport1.FindBy = CType(1, QUATATIX.bradeRix.Common.Common.QuickFindFindByEnum)
        QuickFindReport1.InvoiceNumber = Nothing
        QuickFindReport1.LookIN = CType(1, QUATATIX.bradeRix.Common.Common.QuickFindLookINEnum)
        QuickFindReport1.SearchTerm = Nothing
        Me.QuickFindReportDialog1.ReportConfig = QuickFindReport1
        '
        'frmVoucherRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(834, 494)
        Me.Controls.Add(Me.dgRecords)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVoucherRegister"
        Me.Text = "Voucher Register"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgRecords As gbDataGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As gbButton
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents cmdGenerate As gbButton
    Friend WithEvents lblReportCaption As System.Windows.Forms.Label
    Friend WithEvents QuickFindReportDialog1 As QuickFindReportDialog
    Friend WithEvents imgList As System.Windows.Forms.ImageList
End Class
