<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmProcess
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProcess))
		Me.txtTitle = New QUATATIX.gbTextBox(Me.components)
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txtRemark = New QUATATIX.gbTextBox(Me.components)
		Me.Label3 = New System.Windows.Forms.Label()
		Me.txtWages = New QUATATIX.gbNumBox(Me.components)
		Me.txtDuration = New QUATATIX.gbNumBox(Me.components)
		Me.Label4 = New System.Windows.Forms.Label()
		Me.cmdOk = New QUATATIX.gbButton(Me.components)
		Me.cmdCancel = New QUATATIX.gbButton(Me.components)
		Me.Label5 = New System.Windows.Forms.Label()
		Me.cmdDelete = New QUATATIX.gbButton(Me.components)
		Me.SuspendLayout()
		'
		'txtTitle
		'
		Me.txtTitle.AutoCap = True
		Me.txtTitle.AutoTab = True
		Me.txtTitle.BackColor = System.Drawing.Color.White
		Me.txtTitle.Location = New System.Drawing.Point(134, 16)
		Me.txtTitle.MyLabel = Me.Label1
		Me.txtTitle.Name = "txtTitle"
		Me.txtTitle.Size = New System.Drawing.Size(233, 20)
		Me.txtTitle.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(12, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(52, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Process"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(13, 96)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(50, 13)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Remark"
		'
		'txtRemark
		'
		Me.txtRemark.AutoCap = False
		Me.txtRemark.AutoTab = True
		Me.txtRemark.BackColor = System.Drawing.Color.White
		Me.txtRemark.Location = New System.Drawing.Point(134, 96)
		Me.txtRemark.Multiline = True
		Me.txtRemark.MyLabel = Me.Label2
		Me.txtRemark.Name = "txtRemark"
		Me.txtRemark.Size = New System.Drawing.Size(233, 46)
		Me.txtRemark.TabIndex = 3
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(12, 44)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(92, 13)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "Rate of Wages"
		'
		'txtWages
		'
		Me.txtWages.AllowNegetive = False
		Me.txtWages.AutoCap = False
		Me.txtWages.AutoTab = True
		Me.txtWages.BackColor = System.Drawing.Color.White
		Me.txtWages.CurrencySymbol = True
		Me.txtWages.DecimalPlaces = 0
		Me.txtWages.Location = New System.Drawing.Point(134, 44)
		Me.txtWages.Maximum = New Decimal(New Integer() {-1304428544, 434162106, 542, 0})
		Me.txtWages.MyLabel = Me.Label3
		Me.txtWages.Name = "txtWages"
		Me.txtWages.Size = New System.Drawing.Size(198, 20)
		Me.txtWages.TabIndex = 1
		Me.txtWages.Text = "₹ 0"
		Me.txtWages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtWages.Value = New Decimal(New Integer() {0, 0, 0, 0})
		'
		'txtDuration
		'
		Me.txtDuration.AllowNegetive = False
		Me.txtDuration.AutoCap = False
		Me.txtDuration.AutoTab = True
		Me.txtDuration.BackColor = System.Drawing.Color.White
		Me.txtDuration.CurrencySymbol = False
		Me.txtDuration.DecimalPlaces = 0
		Me.txtDuration.Location = New System.Drawing.Point(134, 70)
		Me.txtDuration.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
		Me.txtDuration.MyLabel = Me.Label4
		Me.txtDuration.Name = "txtDuration"
		Me.txtDuration.Size = New System.Drawing.Size(198, 20)
		Me.txtDuration.TabIndex = 2
		Me.txtDuration.Text = "₹ 0"
		Me.txtDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtDuration.Value = New Decimal(New Integer() {0, 0, 0, 0})
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(12, 70)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(55, 13)
		Me.Label4.TabIndex = 7
		Me.Label4.Text = "Duration"
		'
		'cmdOk
		'
		Me.cmdOk.BackColor = System.Drawing.Color.White
		Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.cmdOk.Image = Global.QUATATIX.My.Resources.icons.Save16
		Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdOk.Location = New System.Drawing.Point(134, 160)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(74, 29)
		Me.cmdOk.TabIndex = 4
		Me.cmdOk.Text = "&Save"
		Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdOk.UseVisualStyleBackColor = True
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.Color.White
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.cmdCancel.Image = Global.QUATATIX.My.Resources.icons.Actions_window_close_icon_16
		Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdCancel.Location = New System.Drawing.Point(294, 160)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(74, 29)
		Me.cmdCancel.TabIndex = 9
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(338, 73)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(31, 13)
		Me.Label5.TabIndex = 11
		Me.Label5.Text = "Days"
		'
		'cmdDelete
		'
		Me.cmdDelete.BackColor = System.Drawing.Color.White
		Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDelete.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.cmdDelete.Image = Global.QUATATIX.My.Resources.icons.Delete16
		Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdDelete.Location = New System.Drawing.Point(214, 160)
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.Size = New System.Drawing.Size(74, 29)
		Me.cmdDelete.TabIndex = 12
		Me.cmdDelete.Text = "&Delete"
		Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdDelete.UseVisualStyleBackColor = True
		'
		'frmProcess
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(374, 193)
		Me.Controls.Add(Me.cmdDelete)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOk)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.txtDuration)
		Me.Controls.Add(Me.txtWages)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.txtRemark)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtTitle)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProcess"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Process Master"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents txtTitle As gbTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtRemark As gbTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtWages As gbNumBox
    Friend WithEvents txtDuration As gbNumBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdOk As gbButton
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents Label5 As Label
    Friend WithEvents cmdDelete As gbButton
End Class
