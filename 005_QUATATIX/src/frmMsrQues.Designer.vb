<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsrQues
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsrQues))
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.lblremark = New System.Windows.Forms.Label()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.lstOptions = New System.Windows.Forms.ListBox()
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdSave = New QUATATIX.gbButton(Me.components)
        Me.GbButton3 = New QUATATIX.gbButton(Me.components)
        Me.GbButton2 = New QUATATIX.gbButton(Me.components)
        Me.txtRemark = New QUATATIX.gbTextBox(Me.components)
        Me.txtQuestion = New QUATATIX.gbTextBox(Me.components)
        Me.SuspendLayout()
        '
        'lblQuestion
        '
        Me.lblQuestion.AutoSize = True
        Me.lblQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.Location = New System.Drawing.Point(12, 9)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(57, 13)
        Me.lblQuestion.TabIndex = 0
        Me.lblQuestion.Text = "Question"
        '
        'lblremark
        '
        Me.lblremark.AutoSize = True
        Me.lblremark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblremark.Location = New System.Drawing.Point(12, 33)
        Me.lblremark.Name = "lblremark"
        Me.lblremark.Size = New System.Drawing.Size(67, 13)
        Me.lblremark.TabIndex = 1
        Me.lblremark.Text = "Discription"
        '
        'lblOptions
        '
        Me.lblOptions.AutoSize = True
        Me.lblOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptions.Location = New System.Drawing.Point(12, 125)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(50, 13)
        Me.lblOptions.TabIndex = 2
        Me.lblOptions.Text = "Options"
        '
        'lstOptions
        '
        Me.lstOptions.FormattingEnabled = True
        Me.lstOptions.Location = New System.Drawing.Point(85, 122)
        Me.lstOptions.Name = "lstOptions"
        Me.lstOptions.Size = New System.Drawing.Size(232, 160)
        Me.lstOptions.TabIndex = 25
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(207, 340)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(110, 33)
        Me.cmdCancel.TabIndex = 24
        Me.cmdCancel.TabStop = False
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(96, 340)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 33)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'GbButton3
        '
        Me.GbButton3.BackColor = System.Drawing.Color.White
        Me.GbButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton3.Image = CType(resources.GetObject("GbButton3.Image"), System.Drawing.Image)
        Me.GbButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton3.Location = New System.Drawing.Point(165, 288)
        Me.GbButton3.Name = "GbButton3"
        Me.GbButton3.Size = New System.Drawing.Size(75, 26)
        Me.GbButton3.TabIndex = 10
        Me.GbButton3.Text = "&Remove"
        Me.GbButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton3.UseVisualStyleBackColor = False
        '
        'GbButton2
        '
        Me.GbButton2.BackColor = System.Drawing.Color.White
        Me.GbButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton2.Image = CType(resources.GetObject("GbButton2.Image"), System.Drawing.Image)
        Me.GbButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton2.Location = New System.Drawing.Point(83, 288)
        Me.GbButton2.Name = "GbButton2"
        Me.GbButton2.Size = New System.Drawing.Size(76, 26)
        Me.GbButton2.TabIndex = 2
        Me.GbButton2.Text = "&Add"
        Me.GbButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton2.UseVisualStyleBackColor = False
        '
        'txtRemark
        '
        Me.txtRemark.AutoCap = False
        Me.txtRemark.AutoTab = True
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Location = New System.Drawing.Point(85, 30)
        Me.txtRemark.Multiline = True
        Me.txtRemark.MyLabel = Me.lblremark
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(232, 84)
        Me.txtRemark.TabIndex = 1
        '
        'txtQuestion
        '
        Me.txtQuestion.AutoCap = True
        Me.txtQuestion.AutoTab = True
        Me.txtQuestion.BackColor = System.Drawing.Color.White
        Me.txtQuestion.Location = New System.Drawing.Point(85, 6)
        Me.txtQuestion.MyLabel = Me.lblQuestion
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.Size = New System.Drawing.Size(232, 20)
        Me.txtQuestion.TabIndex = 0
        '
        'frmMsrQues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(323, 379)
        Me.Controls.Add(Me.lstOptions)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GbButton3)
        Me.Controls.Add(Me.GbButton2)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.txtQuestion)
        Me.Controls.Add(Me.lblOptions)
        Me.Controls.Add(Me.lblremark)
        Me.Controls.Add(Me.lblQuestion)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsrQues"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Question"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents lblremark As System.Windows.Forms.Label
    Friend WithEvents lblOptions As System.Windows.Forms.Label
    Friend WithEvents txtQuestion As QUATATIX.gbTextBox
    Friend WithEvents txtRemark As QUATATIX.gbTextBox
    Friend WithEvents GbButton2 As QUATATIX.gbButton
    Friend WithEvents GbButton3 As QUATATIX.gbButton
    Friend WithEvents cmdCancel As QUATATIX.gbButton
    Friend WithEvents cmdSave As QUATATIX.gbButton
    Friend WithEvents lstOptions As System.Windows.Forms.ListBox
End Class
