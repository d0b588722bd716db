<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreview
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
        Me.dgRecords = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GbButton1 = New QUATATIX.gbButton(Me.components)
        Me.lblRemark = New System.Windows.Forms.Label()
        CType(Me.dgRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgRecords
        '
        Me.dgRecords.AllowUserToAddRows = False
        Me.dgRecords.AllowUserToDeleteRows = False
        Me.dgRecords.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgRecords.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgRecords.BackgroundColor = System.Drawing.Color.White
        Me.dgRecords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRecords.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgRecords.Location = New System.Drawing.Point(0, 0)
        Me.dgRecords.MultiSelect = False
        Me.dgRecords.Name = "dgRecords"
        Me.dgRecords.ReadOnly = True
        Me.dgRecords.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgRecords.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgRecords.Size = New System.Drawing.Size(511, 322)
        Me.dgRecords.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblRemark)
        Me.Panel1.Controls.Add(Me.GbButton1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 322)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(511, 41)
        Me.Panel1.TabIndex = 11
        '
        'GbButton1
        '
        Me.GbButton1.BackColor = System.Drawing.Color.White
        Me.GbButton1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.GbButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.GbButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.GbButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton1.Location = New System.Drawing.Point(434, 6)
        Me.GbButton1.Name = "GbButton1"
        Me.GbButton1.Size = New System.Drawing.Size(65, 29)
        Me.GbButton1.TabIndex = 0
        Me.GbButton1.Text = "&Ok"
        Me.GbButton1.UseVisualStyleBackColor = False
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Location = New System.Drawing.Point(12, 14)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(10, 13)
        Me.lblRemark.TabIndex = 1
        Me.lblRemark.Text = ":"
        '
        'frmPreview
        '
        Me.AcceptButton = Me.GbButton1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 363)
        Me.Controls.Add(Me.dgRecords)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Measurement template preview"
        CType(Me.dgRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgRecords As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GbButton1 As gbButton
    Friend WithEvents lblRemark As System.Windows.Forms.Label
End Class
