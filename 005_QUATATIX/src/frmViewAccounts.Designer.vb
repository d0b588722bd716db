<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewAccounts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewAccounts))
        Me.pnlSwitchBoard = New System.Windows.Forms.Panel()
        Me.cmdCancel = New QUATATIX.gbButton(Me.components)
        Me.cmdEdit = New QUATATIX.gbButton(Me.components)
        Me.cmdNew = New QUATATIX.gbButton(Me.components)
        Me.lblRecords = New System.Windows.Forms.Label()
        Me.cmdApplyAccTypeFilter = New QUATATIX.gbButton(Me.components)
        Me.txtAcctype = New QUATATIX.gbComboBox(Me.components)
        Me.txtSearch = New QUATATIX.gbTextBox(Me.components)
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.dgRecords = New System.Windows.Forms.DataGridView()
        Me.pnlSwitchBoard.SuspendLayout()
        CType(Me.dgRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSwitchBoard
        '
        Me.pnlSwitchBoard.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlSwitchBoard.Controls.Add(Me.cmdCancel)
        Me.pnlSwitchBoard.Controls.Add(Me.cmdEdit)
        Me.pnlSwitchBoard.Controls.Add(Me.cmdNew)
        Me.pnlSwitchBoard.Controls.Add(Me.lblRecords)
        Me.pnlSwitchBoard.Controls.Add(Me.cmdApplyAccTypeFilter)
        Me.pnlSwitchBoard.Controls.Add(Me.txtAcctype)
        Me.pnlSwitchBoard.Controls.Add(Me.txtSearch)
        Me.pnlSwitchBoard.Controls.Add(Me.lblSearch)
        Me.pnlSwitchBoard.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSwitchBoard.ForeColor = System.Drawing.Color.Black
        Me.pnlSwitchBoard.Location = New System.Drawing.Point(0, 0)
        Me.pnlSwitchBoard.Name = "pnlSwitchBoard"
        Me.pnlSwitchBoard.Size = New System.Drawing.Size(927, 40)
        Me.pnlSwitchBoard.TabIndex = 0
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
        Me.cmdCancel.Location = New System.Drawing.Point(820, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(95, 26)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.BackColor = System.Drawing.Color.White
        Me.cmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdEdit.Image = My.Resources.icons.Actions_document_edit_icon_16
        Me.cmdEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEdit.Location = New System.Drawing.Point(719, 6)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(95, 26)
        Me.cmdEdit.TabIndex = 4
        Me.cmdEdit.Text = "&Edit"
        Me.cmdEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.BackColor = System.Drawing.Color.White
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdNew.Image = My.Resources.icons.Add_icon_16
        Me.cmdNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNew.Location = New System.Drawing.Point(618, 6)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(95, 26)
        Me.cmdNew.TabIndex = 3
        Me.cmdNew.Text = "&New"
        Me.cmdNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'lblRecords
        '
        Me.lblRecords.AutoSize = True
        Me.lblRecords.Location = New System.Drawing.Point(416, 13)
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(13, 13)
        Me.lblRecords.TabIndex = 4
        Me.lblRecords.Text = "0"
        '
        'cmdApplyAccTypeFilter
        '
        Me.cmdApplyAccTypeFilter.BackColor = System.Drawing.Color.White
        Me.cmdApplyAccTypeFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdApplyAccTypeFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApplyAccTypeFilter.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdApplyAccTypeFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdApplyAccTypeFilter.Location = New System.Drawing.Point(315, 6)
        Me.cmdApplyAccTypeFilter.Name = "cmdApplyAccTypeFilter"
        Me.cmdApplyAccTypeFilter.Size = New System.Drawing.Size(95, 26)
        Me.cmdApplyAccTypeFilter.TabIndex = 2
        Me.cmdApplyAccTypeFilter.Text = "Search"
        Me.cmdApplyAccTypeFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdApplyAccTypeFilter.UseVisualStyleBackColor = False
        '
        'txtAcctype
        '
        Me.txtAcctype.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtAcctype.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtAcctype.DefaultValue = CType(0, Long)
        Me.txtAcctype.EndOFListRequired = False
        Me.txtAcctype.FormattingEnabled = True
        Me.txtAcctype.Location = New System.Drawing.Point(178, 9)
        Me.txtAcctype.MyLabel = Nothing
        Me.txtAcctype.Name = "txtAcctype"
        Me.txtAcctype.Size = New System.Drawing.Size(131, 21)
        Me.txtAcctype.TabIndex = 1
        '
        'txtSearch
        '
        Me.txtSearch.AutoCap = False
        Me.txtSearch.AutoTab = False
        Me.txtSearch.BackColor = System.Drawing.Color.White
        Me.txtSearch.Location = New System.Drawing.Point(65, 9)
        Me.txtSearch.MyLabel = Nothing
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(107, 20)
        Me.txtSearch.TabIndex = 0
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblSearch.Location = New System.Drawing.Point(12, 13)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(47, 13)
        Me.lblSearch.TabIndex = 0
        Me.lblSearch.Text = "Search"
        '
        'dgRecords
        '
        Me.dgRecords.AllowUserToAddRows = False
        Me.dgRecords.AllowUserToDeleteRows = False
        Me.dgRecords.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgRecords.BackgroundColor = System.Drawing.Color.White
        Me.dgRecords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRecords.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgRecords.Location = New System.Drawing.Point(0, 40)
        Me.dgRecords.Name = "dgRecords"
        Me.dgRecords.ReadOnly = True
        Me.dgRecords.RowHeadersVisible = False
        Me.dgRecords.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRecords.Size = New System.Drawing.Size(927, 414)
        Me.dgRecords.StandardTab = True
        Me.dgRecords.TabIndex = 1
        '
        'frmViewAccounts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(927, 454)
        Me.Controls.Add(Me.dgRecords)
        Me.Controls.Add(Me.pnlSwitchBoard)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewAccounts"
        Me.Text = "Accounts"
        Me.pnlSwitchBoard.ResumeLayout(False)
        Me.pnlSwitchBoard.PerformLayout()
        CType(Me.dgRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSwitchBoard As System.Windows.Forms.Panel
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtAcctype As QUATATIX.gbComboBox
    Friend WithEvents txtSearch As QUATATIX.gbTextBox
    Friend WithEvents cmdApplyAccTypeFilter As gbButton
    Friend WithEvents lblRecords As Label
    Friend WithEvents cmdNew As gbButton
    Friend WithEvents cmdEdit As gbButton
    Friend WithEvents dgRecords As DataGridView
    Friend WithEvents cmdCancel As QUATATIX.gbButton
End Class
