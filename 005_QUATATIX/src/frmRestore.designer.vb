<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRestore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRestore))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNew = New QUATATIX.gbBoxLabel()
        Me.lblRestore = New QUATATIX.gbBoxLabel()
        Me.ofdRestoreFile = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please select a option to proceed"
        '
        'lblNew
        '
        Me.lblNew.BackColor = System.Drawing.Color.BlueViolet
        Me.lblNew.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNew.ForeColor = System.Drawing.Color.White
        Me.lblNew.HourBackColor = System.Drawing.Color.Orange
        Me.lblNew.HourForeColor = System.Drawing.Color.White
        Me.lblNew.Location = New System.Drawing.Point(12, 36)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Padding = New System.Windows.Forms.Padding(5)
        Me.lblNew.Size = New System.Drawing.Size(206, 30)
        Me.lblNew.TabIndex = 0
        Me.lblNew.Text = "Create new company"
        Me.lblNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRestore
        '
        Me.lblRestore.BackColor = System.Drawing.Color.BlueViolet
        Me.lblRestore.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestore.ForeColor = System.Drawing.Color.White
        Me.lblRestore.HourBackColor = System.Drawing.Color.Orange
        Me.lblRestore.HourForeColor = System.Drawing.Color.White
        Me.lblRestore.Location = New System.Drawing.Point(233, 36)
        Me.lblRestore.Name = "lblRestore"
        Me.lblRestore.Padding = New System.Windows.Forms.Padding(5)
        Me.lblRestore.Size = New System.Drawing.Size(206, 30)
        Me.lblRestore.TabIndex = 1
        Me.lblRestore.Text = "Restore company"
        Me.lblRestore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ofdRestoreFile
        '
        Me.ofdRestoreFile.FileName = "Select Luca backup file"
        Me.ofdRestoreFile.Filter = "Luca backup file|*.lbp"
        '
        'frmRestore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(453, 80)
        Me.Controls.Add(Me.lblRestore)
        Me.Controls.Add(Me.lblNew)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRestore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database option"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNew As QUATATIX.gbBoxLabel
    Friend WithEvents lblRestore As QUATATIX.gbBoxLabel
    Friend WithEvents ofdRestoreFile As System.Windows.Forms.OpenFileDialog
End Class
