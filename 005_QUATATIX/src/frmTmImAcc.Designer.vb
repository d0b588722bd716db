<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTmImAcc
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblFormat = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFile = New QUATATIX.gbTextBox(Me.components)
        Me.cmdSelectFile = New QUATATIX.gbButton(Me.components)
        Me.dgRows = New System.Windows.Forms.DataGridView()
        Me.lblSummary = New System.Windows.Forms.Label()
        Me.cmdImport = New QUATATIX.gbButton(Me.components)
        Me.cmdClose = New QUATATIX.gbButton(Me.components)
        Me.ofdFile = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormat
        '
        Me.lblFormat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFormat.Location = New System.Drawing.Point(12, 9)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(736, 44)
        Me.lblFormat.TabIndex = 0
        Me.lblFormat.Text = "CSV file format"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "File"
        '
        'txtFile
        '
        Me.txtFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFile.AutoCap = False
        Me.txtFile.AutoTab = True
        Me.txtFile.BackColor = System.Drawing.Color.White
        Me.txtFile.Location = New System.Drawing.Point(60, 61)
        Me.txtFile.MyLabel = Me.Label1
        Me.txtFile.Name = "txtFile"
        Me.txtFile.ReadOnly = True
        Me.txtFile.Size = New System.Drawing.Size(650, 20)
        Me.txtFile.TabIndex = 2
        Me.txtFile.TabStop = False
        '
        'cmdSelectFile
        '
        Me.cmdSelectFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectFile.BackColor = System.Drawing.Color.White
        Me.cmdSelectFile.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSelectFile.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdSelectFile.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSelectFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelectFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectFile.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdSelectFile.Image = My.Resources.icons.Folder_Open_icon
        Me.cmdSelectFile.Location = New System.Drawing.Point(716, 58)
        Me.cmdSelectFile.Name = "cmdSelectFile"
        Me.cmdSelectFile.Size = New System.Drawing.Size(31, 25)
        Me.cmdSelectFile.TabIndex = 3
        Me.cmdSelectFile.UseVisualStyleBackColor = False
        '
        'dgRows
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightYellow
        Me.dgRows.AllowUserToAddRows = False
        Me.dgRows.AllowUserToDeleteRows = False
        Me.dgRows.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgRows.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRows.BackgroundColor = System.Drawing.Color.White
        Me.dgRows.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRows.Location = New System.Drawing.Point(12, 92)
        Me.dgRows.Name = "dgRows"
        Me.dgRows.ReadOnly = True
        Me.dgRows.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRows.Size = New System.Drawing.Size(736, 330)
        Me.dgRows.TabIndex = 4
        '
        'lblSummary
        '
        Me.lblSummary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSummary.AutoSize = True
        Me.lblSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummary.Location = New System.Drawing.Point(12, 441)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(0, 13)
        Me.lblSummary.TabIndex = 5
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImport.BackColor = System.Drawing.Color.White
        Me.cmdImport.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdImport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdImport.Image = My.Resources.icons.Save16
        Me.cmdImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdImport.Location = New System.Drawing.Point(588, 432)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(78, 32)
        Me.cmdImport.TabIndex = 6
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdImport.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdClose.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(672, 432)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(76, 32)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'ofdFile
        '
        Me.ofdFile.Filter = "CSV files|*.csv|Text files|*.txt|All files|*.*"
        Me.ofdFile.Title = "Select customer list"
        '
        'frmTmImAcc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cornsilk
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(760, 476)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.lblSummary)
        Me.Controls.Add(Me.dgRows)
        Me.Controls.Add(Me.cmdSelectFile)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFormat)
        Me.ForeColor = System.Drawing.Color.Black
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 360)
        Me.Name = "frmTmImAcc"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import customer list"
        CType(Me.dgRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFile As QUATATIX.gbTextBox
    Friend WithEvents cmdSelectFile As QUATATIX.gbButton
    Friend WithEvents dgRows As System.Windows.Forms.DataGridView
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents cmdImport As QUATATIX.gbButton
    Friend WithEvents cmdClose As QUATATIX.gbButton
    Friend WithEvents ofdFile As System.Windows.Forms.OpenFileDialog
End Class
