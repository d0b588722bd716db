<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormConfig))
        Me.MainPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlMasterConfig = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFieldWidth = New QUATATIX.gbNumBox(Me.components)
        Me.lblFieldWidth = New System.Windows.Forms.Label()
        Me.txtStartingNumber = New QUATATIX.gbNumBox(Me.components)
        Me.lblStartNumber = New System.Windows.Forms.Label()
        Me.txtSufix = New QUATATIX.gbTextBox(Me.components)
        Me.lblSufix = New System.Windows.Forms.Label()
        Me.txtPrefix = New QUATATIX.gbTextBox(Me.components)
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.pnlFrmPConfig = New System.Windows.Forms.Panel()
        Me.pgConfig = New System.Windows.Forms.PropertyGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdSave = New QUATATIX.gbButton(Me.components)
        Me.OfdReport = New System.Windows.Forms.OpenFileDialog()
        Me.MainPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlMasterConfig.SuspendLayout()
        Me.pnlFrmPConfig.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.pnlMasterConfig)
        Me.MainPanel.Controls.Add(Me.pnlFrmPConfig)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(868, 389)
        Me.MainPanel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(347, 31)
        Me.Panel1.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Configure Form"
        '
        'pnlMasterConfig
        '
        Me.pnlMasterConfig.Controls.Add(Me.Label2)
        Me.pnlMasterConfig.Controls.Add(Me.txtFieldWidth)
        Me.pnlMasterConfig.Controls.Add(Me.txtStartingNumber)
        Me.pnlMasterConfig.Controls.Add(Me.txtSufix)
        Me.pnlMasterConfig.Controls.Add(Me.txtPrefix)
        Me.pnlMasterConfig.Controls.Add(Me.lblFieldWidth)
        Me.pnlMasterConfig.Controls.Add(Me.lblSufix)
        Me.pnlMasterConfig.Controls.Add(Me.lblPrefix)
        Me.pnlMasterConfig.Controls.Add(Me.lblStartNumber)
        Me.pnlMasterConfig.Location = New System.Drawing.Point(3, 40)
        Me.pnlMasterConfig.Name = "pnlMasterConfig"
        Me.pnlMasterConfig.Size = New System.Drawing.Size(347, 146)
        Me.pnlMasterConfig.TabIndex = 1
        Me.pnlMasterConfig.TabStop = True
        Me.pnlMasterConfig.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Numbring Config"
        '
        'txtFieldWidth
        '
        Me.txtFieldWidth.AllowNegetive = False
        Me.txtFieldWidth.AutoCap = False
        Me.txtFieldWidth.BackColor = System.Drawing.Color.White
        Me.txtFieldWidth.CurrencySymbol = False
        Me.txtFieldWidth.DecimalPlaces = 0
        Me.txtFieldWidth.Location = New System.Drawing.Point(171, 114)
        Me.txtFieldWidth.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtFieldWidth.MyLabel = Me.lblFieldWidth
        Me.txtFieldWidth.Name = "txtFieldWidth"
        Me.txtFieldWidth.Size = New System.Drawing.Size(165, 20)
        Me.txtFieldWidth.TabIndex = 3
        Me.txtFieldWidth.Text = "0"
        Me.txtFieldWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFieldWidth.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblFieldWidth
        '
        Me.lblFieldWidth.AutoSize = True
        Me.lblFieldWidth.Location = New System.Drawing.Point(12, 118)
        Me.lblFieldWidth.Name = "lblFieldWidth"
        Me.lblFieldWidth.Size = New System.Drawing.Size(57, 13)
        Me.lblFieldWidth.TabIndex = 5
        Me.lblFieldWidth.Text = "FiledWidth"
        '
        'txtStartingNumber
        '
        Me.txtStartingNumber.AllowNegetive = False
        Me.txtStartingNumber.AutoCap = False
        Me.txtStartingNumber.BackColor = System.Drawing.Color.White
        Me.txtStartingNumber.CurrencySymbol = False
        Me.txtStartingNumber.DecimalPlaces = 0
        Me.txtStartingNumber.Location = New System.Drawing.Point(171, 89)
        Me.txtStartingNumber.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtStartingNumber.MyLabel = Me.lblStartNumber
        Me.txtStartingNumber.Name = "txtStartingNumber"
        Me.txtStartingNumber.Size = New System.Drawing.Size(165, 20)
        Me.txtStartingNumber.TabIndex = 2
        Me.txtStartingNumber.Text = "0"
        Me.txtStartingNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtStartingNumber.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblStartNumber
        '
        Me.lblStartNumber.AutoSize = True
        Me.lblStartNumber.Location = New System.Drawing.Point(12, 93)
        Me.lblStartNumber.Name = "lblStartNumber"
        Me.lblStartNumber.Size = New System.Drawing.Size(83, 13)
        Me.lblStartNumber.TabIndex = 2
        Me.lblStartNumber.Text = "Starting Number"
        '
        'txtSufix
        '
        Me.txtSufix.AutoCap = False
        Me.txtSufix.BackColor = System.Drawing.Color.White
        Me.txtSufix.Location = New System.Drawing.Point(171, 64)
        Me.txtSufix.MyLabel = Me.lblSufix
        Me.txtSufix.Name = "txtSufix"
        Me.txtSufix.Size = New System.Drawing.Size(165, 20)
        Me.txtSufix.TabIndex = 1
        '
        'lblSufix
        '
        Me.lblSufix.AutoSize = True
        Me.lblSufix.Location = New System.Drawing.Point(12, 68)
        Me.lblSufix.Name = "lblSufix"
        Me.lblSufix.Size = New System.Drawing.Size(30, 13)
        Me.lblSufix.TabIndex = 4
        Me.lblSufix.Text = "Sufix"
        '
        'txtPrefix
        '
        Me.txtPrefix.AutoCap = False
        Me.txtPrefix.BackColor = System.Drawing.Color.White
        Me.txtPrefix.Location = New System.Drawing.Point(171, 39)
        Me.txtPrefix.MyLabel = Me.lblPrefix
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(165, 20)
        Me.txtPrefix.TabIndex = 0
        '
        'lblPrefix
        '
        Me.lblPrefix.AutoSize = True
        Me.lblPrefix.Location = New System.Drawing.Point(12, 43)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Size = New System.Drawing.Size(33, 13)
        Me.lblPrefix.TabIndex = 3
        Me.lblPrefix.Text = "Prefix"
        '
        'pnlFrmPConfig
        '
        Me.pnlFrmPConfig.Controls.Add(Me.pgConfig)
        Me.pnlFrmPConfig.Location = New System.Drawing.Point(356, 3)
        Me.pnlFrmPConfig.Name = "pnlFrmPConfig"
        Me.pnlFrmPConfig.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlFrmPConfig.Size = New System.Drawing.Size(500, 369)
        Me.pnlFrmPConfig.TabIndex = 12
        Me.pnlFrmPConfig.Visible = False
        '
        'pgConfig
        '
        Me.pgConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgConfig.Location = New System.Drawing.Point(5, 5)
        Me.pgConfig.Name = "pgConfig"
        Me.pgConfig.Size = New System.Drawing.Size(490, 359)
        Me.pgConfig.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 389)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(868, 46)
        Me.Panel2.TabIndex = 2
        Me.Panel2.TabStop = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(784, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(78, 26)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdSave.Image = My.Resources.icons.Ok16
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(689, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(78, 26)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "&Apply"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'OfdReport
        '
        Me.OfdReport.FileName = "OpenFileDialog1"
        '
        'frmFormConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(868, 435)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration"
        Me.MainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlMasterConfig.ResumeLayout(False)
        Me.pnlMasterConfig.PerformLayout()
        Me.pnlFrmPConfig.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As QUATATIX.gbButton
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents pnlMasterConfig As System.Windows.Forms.Panel
    Friend WithEvents lblStartNumber As System.Windows.Forms.Label
    Friend WithEvents lblSufix As System.Windows.Forms.Label
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents lblFieldWidth As System.Windows.Forms.Label
    Friend WithEvents txtFieldWidth As QUATATIX.gbNumBox
    Friend WithEvents txtStartingNumber As QUATATIX.gbNumBox
    Friend WithEvents txtSufix As QUATATIX.gbTextBox
    Friend WithEvents txtPrefix As QUATATIX.gbTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OfdReport As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pnlFrmPConfig As System.Windows.Forms.Panel
    Friend WithEvents pgConfig As System.Windows.Forms.PropertyGrid


End Class
