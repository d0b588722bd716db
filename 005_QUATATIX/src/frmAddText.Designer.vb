<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddText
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddText))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtText = New QUATATIX.gbTextBox(Me.components)
        Me.dlgFont = New System.Windows.Forms.FontDialog()
        Me.GbButton2 = New QUATATIX.gbButton(Me.components)
        Me.GbButton3 = New QUATATIX.gbButton(Me.components)
        Me.GbButton1 = New QUATATIX.gbButton(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Text"
        '
        'txtText
        '
        Me.txtText.AutoCap = False
        Me.txtText.BackColor = System.Drawing.Color.White
        Me.txtText.Location = New System.Drawing.Point(12, 25)
        Me.txtText.Multiline = True
        Me.txtText.MyLabel = Nothing
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(336, 91)
        Me.txtText.TabIndex = 0
        '
        'dlgFont
        '
        Me.dlgFont.Color = System.Drawing.SystemColors.ControlText
        '
        'GbButton2
        '
        Me.GbButton2.BackColor = System.Drawing.Color.White
        Me.GbButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GbButton2.Image = My.Resources.icons.Ok16
        Me.GbButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton2.Location = New System.Drawing.Point(172, 122)
        Me.GbButton2.Name = "GbButton2"
        Me.GbButton2.Size = New System.Drawing.Size(85, 36)
        Me.GbButton2.TabIndex = 1
        Me.GbButton2.Text = "&Ok"
        Me.GbButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton2.UseVisualStyleBackColor = True
        '
        'GbButton3
        '
        Me.GbButton3.BackColor = System.Drawing.Color.White
        Me.GbButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GbButton3.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.GbButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton3.Location = New System.Drawing.Point(263, 122)
        Me.GbButton3.Name = "GbButton3"
        Me.GbButton3.Size = New System.Drawing.Size(85, 36)
        Me.GbButton3.TabIndex = 2
        Me.GbButton3.Text = "&Cancel"
        Me.GbButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton3.UseVisualStyleBackColor = True
        '
        'GbButton1
        '
        Me.GbButton1.BackColor = System.Drawing.Color.White
        Me.GbButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GbButton1.Image = My.Resources.icons.Font16
        Me.GbButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton1.Location = New System.Drawing.Point(12, 122)
        Me.GbButton1.Name = "GbButton1"
        Me.GbButton1.Size = New System.Drawing.Size(85, 36)
        Me.GbButton1.TabIndex = 3
        Me.GbButton1.Text = "Font"
        Me.GbButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton1.UseVisualStyleBackColor = True
        '
        'frmAddText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 166)
        Me.Controls.Add(Me.GbButton3)
        Me.Controls.Add(Me.GbButton2)
        Me.Controls.Add(Me.GbButton1)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddText"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Text"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtText As QUATATIX.gbTextBox
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents GbButton1 As QUATATIX.gbButton
    Friend WithEvents GbButton2 As QUATATIX.gbButton
    Friend WithEvents GbButton3 As QUATATIX.gbButton
End Class
