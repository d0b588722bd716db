<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lblCurrentDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFY = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CasecadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TailorMasterCustomerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobStatusAndDeliveryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SysNotify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblMessage2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblMessage3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblProductInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCurrentDate, Me.lblFY, Me.lblUser})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 415)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.ShowItemToolTips = True
        Me.StatusStrip.Size = New System.Drawing.Size(909, 29)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        Me.StatusStrip.Visible = False
        '
        'lblCurrentDate
        '
        Me.lblCurrentDate.DoubleClickEnabled = True
        Me.lblCurrentDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentDate.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCurrentDate.Image = My.Resources.icons.CurrentDate
        Me.lblCurrentDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentDate.IsLink = True
        Me.lblCurrentDate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblCurrentDate.LinkColor = System.Drawing.SystemColors.HotTrack
        Me.lblCurrentDate.Name = "lblCurrentDate"
        Me.lblCurrentDate.Size = New System.Drawing.Size(298, 24)
        Me.lblCurrentDate.Spring = True
        Me.lblCurrentDate.Text = "Current Date"
        Me.lblCurrentDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentDate.ToolTipText = "Click here to change current date"
        '
        'lblFY
        '
        Me.lblFY.DoubleClickEnabled = True
        Me.lblFY.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblFY.Image = My.Resources.icons.FY
        Me.lblFY.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFY.IsLink = True
        Me.lblFY.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblFY.LinkColor = System.Drawing.SystemColors.HotTrack
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(298, 24)
        Me.lblFY.Spring = True
        Me.lblFY.Text = "FY"
        Me.lblFY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFY.ToolTipText = "Click here to change financial year"
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.DimGray
        Me.lblUser.Image = My.Resources.icons.User16
        Me.lblUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUser.Size = New System.Drawing.Size(298, 24)
        Me.lblUser.Spring = True
        Me.lblUser.Text = "User:"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuMain
        '
        Me.mnuMain.ImageScalingSize = New System.Drawing.Size(12, 12)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.EditToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.MdiWindowListItem = Me.mnuFile
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(909, 24)
        Me.mnuMain.TabIndex = 11
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem14, Me.ToolsToolStripMenuItem, Me.JobStatusAndDeliveryToolStripMenuItem, Me.ToolStripMenuItem1, Me.LogsToolStripMenuItem, Me.AboutToolStripMenuItem, Me.RegisterToolStripMenuItem, Me.DebugingToolStripMenuItem})
        Me.mnuFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        Me.mnuFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CasecadeToolStripMenuItem, Me.HorizontalToolStripMenuItem, Me.TileVerticleToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(217, 22)
        Me.ToolStripMenuItem14.Text = "View"
        '
        'CasecadeToolStripMenuItem
        '
        Me.CasecadeToolStripMenuItem.Name = "CasecadeToolStripMenuItem"
        Me.CasecadeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CasecadeToolStripMenuItem.Text = "Cascade"
        '
        'HorizontalToolStripMenuItem
        '
        Me.HorizontalToolStripMenuItem.Name = "HorizontalToolStripMenuItem"
        Me.HorizontalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.HorizontalToolStripMenuItem.Text = "Tile Horizontal"
        '
        'TileVerticleToolStripMenuItem
        '
        Me.TileVerticleToolStripMenuItem.Name = "TileVerticleToolStripMenuItem"
        Me.TileVerticleToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileVerticleToolStripMenuItem.Text = "Tile Vertical"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "Arrange Icons"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickInfoToolStripMenuItem, Me.ImportToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'QuickInfoToolStripMenuItem
        '
        Me.QuickInfoToolStripMenuItem.Name = "QuickInfoToolStripMenuItem"
        Me.QuickInfoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.QuickInfoToolStripMenuItem.Text = "Patchs"
        Me.QuickInfoToolStripMenuItem.Visible = False
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TailorMasterCustomerListToolStripMenuItem})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ImportToolStripMenuItem.Text = "Import "
        '
        'TailorMasterCustomerListToolStripMenuItem
        '
        Me.TailorMasterCustomerListToolStripMenuItem.Name = "TailorMasterCustomerListToolStripMenuItem"
        Me.TailorMasterCustomerListToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TailorMasterCustomerListToolStripMenuItem.Text = "Tailor master customer list"
        '
        'LogsToolStripMenuItem
        '
        Me.LogsToolStripMenuItem.Name = "LogsToolStripMenuItem"
        Me.LogsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LogsToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.LogsToolStripMenuItem.Text = "Logs"
        Me.LogsToolStripMenuItem.Visible = False
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'RegisterToolStripMenuItem
        '
        Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.RegisterToolStripMenuItem.Text = "Register"
        '
        'DebugingToolStripMenuItem
        '
        Me.DebugingToolStripMenuItem.Name = "DebugingToolStripMenuItem"
        Me.DebugingToolStripMenuItem.ShowShortcutKeys = False
        Me.DebugingToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.DebugingToolStripMenuItem.Text = "Debug"
        Me.DebugingToolStripMenuItem.Visible = False
        '
        'JobStatusAndDeliveryToolStripMenuItem
        '
        Me.JobStatusAndDeliveryToolStripMenuItem.Name = "JobStatusAndDeliveryToolStripMenuItem"
        Me.JobStatusAndDeliveryToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.JobStatusAndDeliveryToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.JobStatusAndDeliveryToolStripMenuItem.Text = "Job Status and Delivery "
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeDateToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ChangeDateToolStripMenuItem
        '
        Me.ChangeDateToolStripMenuItem.Name = "ChangeDateToolStripMenuItem"
        Me.ChangeDateToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.ChangeDateToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ChangeDateToolStripMenuItem.Text = "Change Date"
        '
        'SysNotify
        '
        Me.SysNotify.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.SysNotify.Icon = CType(resources.GetObject("SysNotify.Icon"), System.Drawing.Icon)
        Me.SysNotify.Text = "Tailor Desk Lite"
        Me.SysNotify.Visible = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblMessage, Me.lblMessage2, Me.lblMessage3, Me.lblProductInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 415)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(909, 29)
        Me.StatusStrip1.TabIndex = 13
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblMessage.Image = My.Resources.icons.email
        Me.lblMessage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Padding = New System.Windows.Forms.Padding(4)
        Me.lblMessage.Size = New System.Drawing.Size(223, 24)
        Me.lblMessage.Spring = True
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMessage2
        '
        Me.lblMessage2.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage2.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblMessage2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Padding = New System.Windows.Forms.Padding(4)
        Me.lblMessage2.Size = New System.Drawing.Size(223, 24)
        Me.lblMessage2.Spring = True
        Me.lblMessage2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMessage3
        '
        Me.lblMessage3.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage3.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblMessage3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblMessage3.Name = "lblMessage3"
        Me.lblMessage3.Padding = New System.Windows.Forms.Padding(4)
        Me.lblMessage3.Size = New System.Drawing.Size(223, 24)
        Me.lblMessage3.Spring = True
        Me.lblMessage3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProductInfo
        '
        Me.lblProductInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblProductInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductInfo.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblProductInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.lblProductInfo.Name = "lblProductInfo"
        Me.lblProductInfo.Padding = New System.Windows.Forms.Padding(4)
        Me.lblProductInfo.Size = New System.Drawing.Size(223, 24)
        Me.lblProductInfo.Spring = True
        Me.lblProductInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(214, 6)
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(909, 444)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.mnuMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Garbebex"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lblCurrentDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CasecadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFY As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SysNotify As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents lblUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DebugingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblMessage2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblMessage3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblProductInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TailorMasterCustomerListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobStatusAndDeliveryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
End Class
