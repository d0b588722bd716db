<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsgBox))
        Me.msgIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdIgnore = New QUATATIX.gbButton(Me.components)
        Me.cmdNo = New QUATATIX.gbButton(Me.components)
        Me.cmdYes = New QUATATIX.gbButton(Me.components)
        Me.cmdOk = New QUATATIX.gbButton(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.msgIcon = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.msgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'msgIcons
        '
        Me.msgIcons.ImageStream = CType(resources.GetObject("msgIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.msgIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.msgIcons.Images.SetKeyName(0, "info48.png")
        Me.msgIcons.Images.SetKeyName(1, "Warning48.png")
        Me.msgIcons.Images.SetKeyName(2, "criticle48.png")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.lblHeader)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(476, 26)
        Me.Panel1.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(258, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(218, 26)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 5
        Me.PictureBox2.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lblHeader.Location = New System.Drawing.Point(3, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(60, 16)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.Text = "Header"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(11, 40)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(400, 61)
        Me.lblMessage.TabIndex = 4
        Me.lblMessage.Text = "Message"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdIgnore)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdNo)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdYes)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdOk)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 117)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(476, 34)
        Me.FlowLayoutPanel1.TabIndex = 2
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
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(394, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(79, 25)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        Me.cmdCancel.Visible = False
        '
        'cmdIgnore
        '
        Me.cmdIgnore.BackColor = System.Drawing.Color.White
        Me.cmdIgnore.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdIgnore.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdIgnore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdIgnore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdIgnore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdIgnore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIgnore.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdIgnore.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdIgnore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdIgnore.Location = New System.Drawing.Point(315, 3)
        Me.cmdIgnore.Name = "cmdIgnore"
        Me.cmdIgnore.Size = New System.Drawing.Size(73, 25)
        Me.cmdIgnore.TabIndex = 4
        Me.cmdIgnore.Text = "&Ignore"
        Me.cmdIgnore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdIgnore.UseVisualStyleBackColor = False
        Me.cmdIgnore.Visible = False
        '
        'cmdNo
        '
        Me.cmdNo.BackColor = System.Drawing.Color.White
        Me.cmdNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.cmdNo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdNo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdNo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNo.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdNo.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNo.Location = New System.Drawing.Point(252, 3)
        Me.cmdNo.Name = "cmdNo"
        Me.cmdNo.Size = New System.Drawing.Size(57, 25)
        Me.cmdNo.TabIndex = 1
        Me.cmdNo.Text = "&No"
        Me.cmdNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdNo.UseVisualStyleBackColor = False
        Me.cmdNo.Visible = False
        '
        'cmdYes
        '
        Me.cmdYes.BackColor = System.Drawing.Color.White
        Me.cmdYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.cmdYes.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdYes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdYes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdYes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYes.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdYes.Image = My.Resources.icons.Ok16
        Me.cmdYes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdYes.Location = New System.Drawing.Point(189, 3)
        Me.cmdYes.Name = "cmdYes"
        Me.cmdYes.Size = New System.Drawing.Size(57, 25)
        Me.cmdYes.TabIndex = 2
        Me.cmdYes.Text = "&Yes"
        Me.cmdYes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdYes.UseVisualStyleBackColor = False
        Me.cmdYes.Visible = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.Color.White
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdOk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdOk.Image = My.Resources.icons.Ok16
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(126, 3)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(57, 25)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = False
        Me.cmdOk.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel2.Controls.Add(Me.msgIcon)
        Me.Panel2.Controls.Add(Me.lblMessage)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(478, 153)
        Me.Panel2.TabIndex = 5
        '
        'msgIcon
        '
        Me.msgIcon.Image = CType(resources.GetObject("msgIcon.Image"), System.Drawing.Image)
        Me.msgIcon.Location = New System.Drawing.Point(417, 46)
        Me.msgIcon.Name = "msgIcon"
        Me.msgIcon.Size = New System.Drawing.Size(48, 48)
        Me.msgIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.msgIcon.TabIndex = 0
        Me.msgIcon.TabStop = False
        '
        'frmMsgBox
        '
        Me.AcceptButton = Me.cmdNo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(478, 153)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Message Box"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.msgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents msgIcon As System.Windows.Forms.PictureBox
    Friend WithEvents msgIcons As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents cmdNo As gbButton
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cmdYes As gbButton
    Friend WithEvents cmdOk As gbButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdIgnore As gbButton
End Class
