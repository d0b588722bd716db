<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddProcess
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddProcess))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtProcess = New QUATATIX.gbComboBox(Me.components)
        Me.txtDuration = New QUATATIX.gbNumBox(Me.components)
        Me.txtWages = New QUATATIX.gbNumBox(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdOK = New QUATATIX.gbButton(Me.components)
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(200, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Days"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Duration"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Wages"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Process"
        '
        'txtProcess
        '
        Me.txtProcess.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtProcess.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtProcess.DefaultValue = CType(0, Long)
        Me.txtProcess.EndOFListRequired = False
        Me.txtProcess.FormattingEnabled = True
        Me.txtProcess.Items.AddRange(New Object() {"Finish"})
        Me.txtProcess.Location = New System.Drawing.Point(94, 8)
        Me.txtProcess.MyLabel = Nothing
        Me.txtProcess.Name = "txtProcess"
        Me.txtProcess.Size = New System.Drawing.Size(142, 21)
        Me.txtProcess.TabIndex = 0
        '
        'txtDuration
        '
        Me.txtDuration.AllowNegetive = False
        Me.txtDuration.CurrencySymbol = False
        Me.txtDuration.DecimalPlaces = 2
        Me.txtDuration.Location = New System.Drawing.Point(94, 63)
        Me.txtDuration.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDuration.MyLabel = Me.Label4
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(84, 20)
        Me.txtDuration.TabIndex = 2
        Me.txtDuration.Text = "0.00"
        Me.txtDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDuration.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtWages
        '
        Me.txtWages.AllowNegetive = False
        Me.txtWages.CurrencySymbol = True
        Me.txtWages.DecimalPlaces = 2
        Me.txtWages.Location = New System.Drawing.Point(94, 35)
        Me.txtWages.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtWages.MyLabel = Nothing
        Me.txtWages.Name = "txtWages"
        Me.txtWages.Size = New System.Drawing.Size(142, 20)
        Me.txtWages.TabIndex = 1
        Me.txtWages.Text = "₹ 0.00"
        Me.txtWages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWages.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(161, 95)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 28)
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdOK.Image = My.Resources.icons.Ok16
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOK.Location = New System.Drawing.Point(80, 95)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 28)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmAddProcess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(243, 128)
        Me.Controls.Add(Me.txtWages)
        Me.Controls.Add(Me.txtProcess)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDuration)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddProcess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Proccess"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents cmdOK As QUATATIX.gbButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDuration As QUATATIX.gbNumBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProcess As QUATATIX.gbComboBox
    Friend WithEvents txtWages As gbNumBox
End Class
