<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCam))
        Me.cmdCapture = New QUATATIX.gbButton(Me.components)
        Me.cmdCLose = New QUATATIX.gbButton(Me.components)
        Me.bntVideoSource = New QUATATIX.gbButton(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCams = New QUATATIX.gbComboBox(Me.components)
        Me.GbButton3 = New QUATATIX.gbButton(Me.components)
        Me.txtMode = New QUATATIX.gbComboBox(Me.components)
        Me.VideoSourcePlayer1 = New AForge.Controls.VideoSourcePlayer()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CaptureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCapture
        '
        Me.cmdCapture.BackColor = System.Drawing.Color.White
        Me.cmdCapture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCapture.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapture.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCapture.Image = CType(resources.GetObject("cmdCapture.Image"), System.Drawing.Image)
        Me.cmdCapture.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCapture.Location = New System.Drawing.Point(298, 390)
        Me.cmdCapture.Name = "cmdCapture"
        Me.cmdCapture.Size = New System.Drawing.Size(120, 39)
        Me.cmdCapture.TabIndex = 14
        Me.cmdCapture.Text = "Capture [F1]"
        Me.cmdCapture.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCapture.UseVisualStyleBackColor = True
        '
        'cmdCLose
        '
        Me.cmdCLose.BackColor = System.Drawing.Color.White
        Me.cmdCLose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCLose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCLose.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCLose.Image = CType(resources.GetObject("cmdCLose.Image"), System.Drawing.Image)
        Me.cmdCLose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCLose.Location = New System.Drawing.Point(154, 390)
        Me.cmdCLose.Name = "cmdCLose"
        Me.cmdCLose.Size = New System.Drawing.Size(134, 39)
        Me.cmdCLose.TabIndex = 13
        Me.cmdCLose.Text = "Stop"
        Me.cmdCLose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCLose.UseVisualStyleBackColor = True
        '
        'bntVideoSource
        '
        Me.bntVideoSource.BackColor = System.Drawing.Color.White
        Me.bntVideoSource.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bntVideoSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntVideoSource.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.bntVideoSource.Image = CType(resources.GetObject("bntVideoSource.Image"), System.Drawing.Image)
        Me.bntVideoSource.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bntVideoSource.Location = New System.Drawing.Point(14, 390)
        Me.bntVideoSource.Name = "bntVideoSource"
        Me.bntVideoSource.Size = New System.Drawing.Size(134, 39)
        Me.bntVideoSource.TabIndex = 12
        Me.bntVideoSource.Text = "Start"
        Me.bntVideoSource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bntVideoSource.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Select Cam"
        '
        'txtCams
        '
        Me.txtCams.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCams.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCams.DefaultValue = CType(0, Long)
        Me.txtCams.EndOFListRequired = False
        Me.txtCams.FormattingEnabled = True
        Me.txtCams.Location = New System.Drawing.Point(88, 16)
        Me.txtCams.MyLabel = Nothing
        Me.txtCams.Name = "txtCams"
        Me.txtCams.Size = New System.Drawing.Size(200, 21)
        Me.txtCams.TabIndex = 10
        '
        'GbButton3
        '
        Me.GbButton3.BackColor = System.Drawing.Color.White
        Me.GbButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GbButton3.Image = CType(resources.GetObject("GbButton3.Image"), System.Drawing.Image)
        Me.GbButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton3.Location = New System.Drawing.Point(424, 390)
        Me.GbButton3.Name = "GbButton3"
        Me.GbButton3.Size = New System.Drawing.Size(148, 39)
        Me.GbButton3.TabIndex = 16
        Me.GbButton3.Text = "Insert Image [F4]"
        Me.GbButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton3.UseVisualStyleBackColor = True
        '
        'txtMode
        '
        Me.txtMode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtMode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtMode.DefaultValue = CType(0, Long)
        Me.txtMode.EndOFListRequired = False
        Me.txtMode.FormattingEnabled = True
        Me.txtMode.Location = New System.Drawing.Point(298, 16)
        Me.txtMode.MyLabel = Nothing
        Me.txtMode.Name = "txtMode"
        Me.txtMode.Size = New System.Drawing.Size(271, 21)
        Me.txtMode.TabIndex = 19
        '
        'VideoSourcePlayer1
        '
        Me.VideoSourcePlayer1.Location = New System.Drawing.Point(15, 43)
        Me.VideoSourcePlayer1.Name = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.Size = New System.Drawing.Size(273, 335)
        Me.VideoSourcePlayer1.TabIndex = 20
        Me.VideoSourcePlayer1.Text = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.VideoSource = Nothing
        '
        'picPreview
        '
        Me.picPreview.Location = New System.Drawing.Point(298, 43)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(274, 335)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPreview.TabIndex = 21
        Me.picPreview.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaptureToolStripMenuItem, Me.InsertToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 70)
        '
        'CaptureToolStripMenuItem
        '
        Me.CaptureToolStripMenuItem.Name = "CaptureToolStripMenuItem"
        Me.CaptureToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.CaptureToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.CaptureToolStripMenuItem.Text = "Capture"
        '
        'InsertToolStripMenuItem
        '
        Me.InsertToolStripMenuItem.Name = "InsertToolStripMenuItem"
        Me.InsertToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.InsertToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.InsertToolStripMenuItem.Text = "Insert"
        '
        'frmCam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 438)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.picPreview)
        Me.Controls.Add(Me.VideoSourcePlayer1)
        Me.Controls.Add(Me.txtMode)
        Me.Controls.Add(Me.GbButton3)
        Me.Controls.Add(Me.cmdCapture)
        Me.Controls.Add(Me.cmdCLose)
        Me.Controls.Add(Me.bntVideoSource)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCams)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capture image from cam"
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCapture As gbButton
    Friend WithEvents cmdCLose As gbButton
    Friend WithEvents bntVideoSource As gbButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCams As gbComboBox
    Friend WithEvents GbButton3 As gbButton
    Friend WithEvents txtMode As gbComboBox
    Friend WithEvents VideoSourcePlayer1 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As Windows.Forms.ContextMenuStrip
    Friend WithEvents CaptureToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertToolStripMenuItem As Windows.Forms.ToolStripMenuItem
End Class
