<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashboard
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
        Me.CompanyInfo1 = New QUATATIX.CompanyInfo()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.Bookmarks1 = New QUATATIX.Bookmarks()
        Me.AddBookmark1 = New QUATATIX.AddBookmark()
        Me.QuickInvoice1 = New QUATATIX.QuickInvoice()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.pnlHighlights = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblHighlights = New System.Windows.Forms.Label()
        Me.SalesChart1 = New QUATATIX.SalesChart()
        Me.Shortcuts1 = New QUATATIX.shortcuts()
        Me.cmnuMasters = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuUnits = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLocations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProcesses = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMsrForms = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFinancialYears = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuReports = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSalesRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReceivables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlLeft.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.pnlHighlights.SuspendLayout()
        Me.cmnuMasters.SuspendLayout()
        Me.cmnuReports.SuspendLayout()
        Me.SuspendLayout()
        '
        'CompanyInfo1
        '
        Me.CompanyInfo1.BackColor = System.Drawing.Color.Transparent
        Me.CompanyInfo1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CompanyInfo1.Location = New System.Drawing.Point(0, 0)
        Me.CompanyInfo1.Name = "CompanyInfo1"
        Me.CompanyInfo1.Size = New System.Drawing.Size(984, 55)
        Me.CompanyInfo1.TabIndex = 0
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.Bookmarks1)
        Me.pnlLeft.Controls.Add(Me.AddBookmark1)
        Me.pnlLeft.Controls.Add(Me.QuickInvoice1)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 55)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(170, 556)
        Me.pnlLeft.TabIndex = 1
        '
        'Bookmarks1
        '
        Me.Bookmarks1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bookmarks1.Location = New System.Drawing.Point(0, 0)
        Me.Bookmarks1.Name = "Bookmarks1"
        Me.Bookmarks1.Size = New System.Drawing.Size(170, 237)
        Me.Bookmarks1.TabIndex = 0
        '
        'AddBookmark1
        '
        Me.AddBookmark1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AddBookmark1.Enabled = False
        Me.AddBookmark1.Location = New System.Drawing.Point(0, 237)
        Me.AddBookmark1.Name = "AddBookmark1"
        Me.AddBookmark1.Size = New System.Drawing.Size(170, 33)
        Me.AddBookmark1.TabIndex = 1
        '
        'QuickInvoice1
        '
        Me.QuickInvoice1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.QuickInvoice1.Location = New System.Drawing.Point(0, 270)
        Me.QuickInvoice1.Name = "QuickInvoice1"
        Me.QuickInvoice1.Size = New System.Drawing.Size(170, 286)
        Me.QuickInvoice1.TabIndex = 2
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.pnlHighlights)
        Me.pnlRight.Controls.Add(Me.SalesChart1)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(634, 55)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(350, 556)
        Me.pnlRight.TabIndex = 3
        '
        'pnlHighlights
        '
        Me.pnlHighlights.AutoScroll = True
        Me.pnlHighlights.Controls.Add(Me.lblHighlights)
        Me.pnlHighlights.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHighlights.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlHighlights.Location = New System.Drawing.Point(0, 238)
        Me.pnlHighlights.Name = "pnlHighlights"
        Me.pnlHighlights.Padding = New System.Windows.Forms.Padding(6)
        Me.pnlHighlights.Size = New System.Drawing.Size(350, 318)
        Me.pnlHighlights.TabIndex = 1
        Me.pnlHighlights.WrapContents = False
        '
        'lblHighlights
        '
        Me.lblHighlights.AutoSize = True
        Me.lblHighlights.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighlights.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblHighlights.Location = New System.Drawing.Point(9, 6)
        Me.lblHighlights.Margin = New System.Windows.Forms.Padding(3, 0, 3, 6)
        Me.lblHighlights.Name = "lblHighlights"
        Me.lblHighlights.Size = New System.Drawing.Size(75, 16)
        Me.lblHighlights.TabIndex = 0
        Me.lblHighlights.Text = "Highlights"
        '
        'SalesChart1
        '
        Me.SalesChart1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SalesChart1.Location = New System.Drawing.Point(0, 0)
        Me.SalesChart1.Name = "SalesChart1"
        Me.SalesChart1.Size = New System.Drawing.Size(350, 238)
        Me.SalesChart1.TabIndex = 0
        '
        'Shortcuts1
        '
        Me.Shortcuts1.BackColor = System.Drawing.Color.Transparent
        Me.Shortcuts1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Shortcuts1.Location = New System.Drawing.Point(170, 55)
        Me.Shortcuts1.Name = "Shortcuts1"
        Me.Shortcuts1.Size = New System.Drawing.Size(464, 556)
        Me.Shortcuts1.TabIndex = 2
        '
        'cmnuMasters
        '
        Me.cmnuMasters.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUnits, Me.mnuLocations, Me.mnuProcesses, Me.mnuMsrForms, Me.mnuFinancialYears})
        Me.cmnuMasters.Name = "cmnuMasters"
        Me.cmnuMasters.Size = New System.Drawing.Size(181, 114)
        '
        'mnuUnits
        '
        Me.mnuUnits.Name = "mnuUnits"
        Me.mnuUnits.Size = New System.Drawing.Size(180, 22)
        Me.mnuUnits.Tag = "master_units"
        Me.mnuUnits.Text = "Units"
        '
        'mnuLocations
        '
        Me.mnuLocations.Name = "mnuLocations"
        Me.mnuLocations.Size = New System.Drawing.Size(180, 22)
        Me.mnuLocations.Tag = "master_locations"
        Me.mnuLocations.Text = "Locations"
        '
        'mnuProcesses
        '
        Me.mnuProcesses.Name = "mnuProcesses"
        Me.mnuProcesses.Size = New System.Drawing.Size(180, 22)
        Me.mnuProcesses.Tag = "master_processes"
        Me.mnuProcesses.Text = "Processes"
        '
        'mnuMsrForms
        '
        Me.mnuMsrForms.Name = "mnuMsrForms"
        Me.mnuMsrForms.Size = New System.Drawing.Size(180, 22)
        Me.mnuMsrForms.Tag = "master_msrforms"
        Me.mnuMsrForms.Text = "Measurement Forms"
        '
        'mnuFinancialYears
        '
        Me.mnuFinancialYears.Name = "mnuFinancialYears"
        Me.mnuFinancialYears.Size = New System.Drawing.Size(180, 22)
        Me.mnuFinancialYears.Tag = "master_fy"
        Me.mnuFinancialYears.Text = "Financial Years"
        '
        'cmnuReports
        '
        Me.cmnuReports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSalesRegister, Me.mnuReceivables, Me.mnuQuickFind})
        Me.cmnuReports.Name = "cmnuReports"
        Me.cmnuReports.Size = New System.Drawing.Size(181, 70)
        '
        'mnuSalesRegister
        '
        Me.mnuSalesRegister.Name = "mnuSalesRegister"
        Me.mnuSalesRegister.Size = New System.Drawing.Size(180, 22)
        Me.mnuSalesRegister.Tag = "view_salesreg"
        Me.mnuSalesRegister.Text = "Sales Register"
        '
        'mnuReceivables
        '
        Me.mnuReceivables.Name = "mnuReceivables"
        Me.mnuReceivables.Size = New System.Drawing.Size(180, 22)
        Me.mnuReceivables.Tag = "view_receivables"
        Me.mnuReceivables.Text = "Receivables"
        '
        'mnuQuickFind
        '
        Me.mnuQuickFind.Name = "mnuQuickFind"
        Me.mnuQuickFind.Size = New System.Drawing.Size(180, 22)
        Me.mnuQuickFind.Tag = "view_quickfind"
        Me.mnuQuickFind.Text = "Quick Find"
        '
        'frmDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(984, 611)
        Me.ControlBox = False
        Me.Controls.Add(Me.Shortcuts1)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.CompanyInfo1)
        Me.Name = "frmDashboard"
        Me.ShowIcon = False
        Me.Text = "Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.pnlHighlights.ResumeLayout(False)
        Me.pnlHighlights.PerformLayout()
        Me.cmnuMasters.ResumeLayout(False)
        Me.cmnuReports.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CompanyInfo1 As QUATATIX.CompanyInfo
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents Bookmarks1 As QUATATIX.Bookmarks
    Friend WithEvents AddBookmark1 As QUATATIX.AddBookmark
    Friend WithEvents QuickInvoice1 As QUATATIX.QuickInvoice
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents pnlHighlights As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblHighlights As System.Windows.Forms.Label
    Friend WithEvents SalesChart1 As QUATATIX.SalesChart
    Friend WithEvents Shortcuts1 As QUATATIX.shortcuts
    Friend WithEvents cmnuMasters As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuUnits As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLocations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProcesses As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMsrForms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFinancialYears As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuReports As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSalesRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReceivables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickFind As System.Windows.Forms.ToolStripMenuItem
End Class
