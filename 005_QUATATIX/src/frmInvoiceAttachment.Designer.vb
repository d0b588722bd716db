<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoiceAttachment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoiceAttachment))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDelFile = New System.Windows.Forms.LinkLabel()
        Me.dlgSelectFile = New System.Windows.Forms.OpenFileDialog()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPrint = New QUATATIX.gbComboBox(Me.components)
        Me.txtRemark = New QUATATIX.gbTextBox(Me.components)
        Me.txtFilePath = New QUATATIX.gbTextBox(Me.components)
        Me.cmdCapture = New QUATATIX.gbButton(Me.components)
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdOk = New QUATATIX.gbButton(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GbButton2 = New QUATATIX.gbButton(Me.components)
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.cmdSelectFile = New QUATATIX.gbButton(Me.components)
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File Path"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 170)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Remark"
        '
        'cmdDelFile
        '
        Me.cmdDelFile.AutoSize = True
        Me.cmdDelFile.Location = New System.Drawing.Point(254, 235)
        Me.cmdDelFile.Name = "cmdDelFile"
        Me.cmdDelFile.Size = New System.Drawing.Size(57, 13)
        Me.cmdDelFile.TabIndex = 12
        Me.cmdDelFile.TabStop = True
        Me.cmdDelFile.Text = "Delete File"
        '
        'dlgSelectFile
        '
        Me.dlgSelectFile.FileName = "OpenFileDialog1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Print in Report"
        '
        'txtPrint
        '
        Me.txtPrint.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPrint.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtPrint.DefaultValue = 0
        Me.txtPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPrint.EndOFListRequired = False
        Me.txtPrint.FormattingEnabled = True
        Me.txtPrint.Location = New System.Drawing.Point(89, 136)
        Me.txtPrint.MyLabel = Nothing
        Me.txtPrint.Name = "txtPrint"
        Me.txtPrint.Size = New System.Drawing.Size(78, 21)
        Me.txtPrint.TabIndex = 0
        '
        'txtRemark
        '
        Me.txtRemark.AutoCap = False
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Location = New System.Drawing.Point(89, 163)
        Me.txtRemark.MyLabel = Nothing
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(222, 20)
        Me.txtRemark.TabIndex = 0
        '
        'txtFilePath
        '
        Me.txtFilePath.AutoCap = False
        Me.txtFilePath.BackColor = System.Drawing.Color.White
        Me.txtFilePath.Location = New System.Drawing.Point(89, 189)
        Me.txtFilePath.Multiline = True
        Me.txtFilePath.MyLabel = Nothing
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(222, 40)
        Me.txtFilePath.TabIndex = 1
        '
        'cmdCapture
        '
        Me.cmdCapture.BackColor = System.Drawing.Color.White
        Me.cmdCapture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCapture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapture.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCapture.Image = My.Resources.icons.Camera_icon
        Me.cmdCapture.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCapture.Location = New System.Drawing.Point(202, 12)
        Me.cmdCapture.Name = "cmdCapture"
        Me.cmdCapture.Size = New System.Drawing.Size(177, 36)
        Me.cmdCapture.TabIndex = 16
        Me.cmdCapture.Text = "Capture from Webcam"
        Me.cmdCapture.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCapture.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.Color.White
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCancel.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(489, 218)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(77, 30)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.Color.White
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdOk.Image = My.Resources.icons.Ok16
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(406, 218)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(77, 30)
        Me.cmdOk.TabIndex = 14
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Image = My.Resources.Resources.attachment_icon_32
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(12, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 41)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Attachment"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GbButton2
        '
        Me.GbButton2.BackColor = System.Drawing.Color.White
        Me.GbButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GbButton2.Image = CType(resources.GetObject("GbButton2.Image"), System.Drawing.Image)
        Me.GbButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton2.Location = New System.Drawing.Point(202, 58)
        Me.GbButton2.Name = "GbButton2"
        Me.GbButton2.Size = New System.Drawing.Size(177, 36)
        Me.GbButton2.TabIndex = 5
        Me.GbButton2.Text = "Create New Hand Note"
        Me.GbButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton2.UseVisualStyleBackColor = True
        '
        'picPreview
        '
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Location = New System.Drawing.Point(385, 12)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(181, 193)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPreview.TabIndex = 3
        Me.picPreview.TabStop = False
        '
        'cmdSelectFile
        '
        Me.cmdSelectFile.BackColor = System.Drawing.Color.White
        Me.cmdSelectFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelectFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectFile.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdSelectFile.Image = CType(resources.GetObject("cmdSelectFile.Image"), System.Drawing.Image)
        Me.cmdSelectFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSelectFile.Location = New System.Drawing.Point(202, 100)
        Me.cmdSelectFile.Name = "cmdSelectFile"
        Me.cmdSelectFile.Size = New System.Drawing.Size(177, 36)
        Me.cmdSelectFile.TabIndex = 2
        Me.cmdSelectFile.Text = "Browse My Computer"
        Me.cmdSelectFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSelectFile.UseVisualStyleBackColor = True
        '
        'frmInvoiceAttachment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(571, 256)
        Me.Controls.Add(Me.cmdCapture)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPrint)
        Me.Controls.Add(Me.cmdDelFile)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GbButton2)
        Me.Controls.Add(Me.picPreview)
        Me.Controls.Add(Me.cmdSelectFile)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvoiceAttachment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attachment"
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As gbTextBox
    Friend WithEvents cmdSelectFile As gbButton
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents GbButton2 As gbButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRemark As gbTextBox
    Friend WithEvents cmdDelFile As System.Windows.Forms.LinkLabel
    Friend WithEvents dlgSelectFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtPrint As gbComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdOk As gbButton
    Friend WithEvents cmdCancel As gbButton
    Friend WithEvents cmdCapture As gbButton
End Class
