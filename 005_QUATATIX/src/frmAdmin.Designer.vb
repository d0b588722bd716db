<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdmin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdmin))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdApplyUserSettings = New gbButton(Me.components)
        Me.txtEnbAuth = New System.Windows.Forms.CheckBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdEditUser = New gbButton(Me.components)
        Me.cmdAddUser = New gbButton(Me.components)
        Me.dgUsers = New System.Windows.Forms.DataGridView()
        Me.title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.isAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabBack = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GbButton1 = New gbButton(Me.components)
        Me.cmdSelPath = New gbButton(Me.components)
        Me.txtBackuppath = New gbTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdClose = New gbButton(Me.components)
        Me.SFDBackupFile = New System.Windows.Forms.SaveFileDialog()
        Me.wkrBackup = New System.ComponentModel.BackgroundWorker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdRestore = New gbButton(Me.components)
        Me.ofdRestoreFile = New System.Windows.Forms.OpenFileDialog()
        Me.wkRestore = New System.ComponentModel.BackgroundWorker()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBack.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tabBack)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(500, 267)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdApplyUserSettings)
        Me.TabPage3.Controls.Add(Me.txtEnbAuth)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(492, 241)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdApplyUserSettings
        '
        Me.cmdApplyUserSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApplyUserSettings.BackColor = System.Drawing.Color.White
        Me.cmdApplyUserSettings.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdApplyUserSettings.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdApplyUserSettings.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdApplyUserSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdApplyUserSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApplyUserSettings.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdApplyUserSettings.Image = My.Resources.icons.Ok16
        Me.cmdApplyUserSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdApplyUserSettings.Location = New System.Drawing.Point(14, 204)
        Me.cmdApplyUserSettings.Name = "cmdApplyUserSettings"
        Me.cmdApplyUserSettings.Size = New System.Drawing.Size(96, 31)
        Me.cmdApplyUserSettings.TabIndex = 8
        Me.cmdApplyUserSettings.Text = "Apply"
        Me.cmdApplyUserSettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdApplyUserSettings.UseVisualStyleBackColor = False
        '
        'txtEnbAuth
        '
        Me.txtEnbAuth.AutoSize = True
        Me.txtEnbAuth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEnbAuth.Location = New System.Drawing.Point(14, 12)
        Me.txtEnbAuth.Name = "txtEnbAuth"
        Me.txtEnbAuth.Size = New System.Drawing.Size(152, 17)
        Me.txtEnbAuth.TabIndex = 7
        Me.txtEnbAuth.Text = "Enable user authentication"
        Me.txtEnbAuth.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdEditUser)
        Me.TabPage1.Controls.Add(Me.cmdAddUser)
        Me.TabPage1.Controls.Add(Me.dgUsers)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(492, 241)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "User Accounts"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdEditUser
        '
        Me.cmdEditUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditUser.BackColor = System.Drawing.Color.White
        Me.cmdEditUser.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdEditUser.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdEditUser.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdEditUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEditUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditUser.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdEditUser.Image = My.Resources.icons.Update16
        Me.cmdEditUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEditUser.Location = New System.Drawing.Point(100, 202)
        Me.cmdEditUser.Name = "cmdEditUser"
        Me.cmdEditUser.Size = New System.Drawing.Size(88, 31)
        Me.cmdEditUser.TabIndex = 6
        Me.cmdEditUser.Text = "Edit User"
        Me.cmdEditUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdEditUser.UseVisualStyleBackColor = False
        '
        'cmdAddUser
        '
        Me.cmdAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddUser.BackColor = System.Drawing.Color.White
        Me.cmdAddUser.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAddUser.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdAddUser.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdAddUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddUser.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdAddUser.Image = My.Resources.icons.Add_icon_16
        Me.cmdAddUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddUser.Location = New System.Drawing.Point(6, 202)
        Me.cmdAddUser.Name = "cmdAddUser"
        Me.cmdAddUser.Size = New System.Drawing.Size(88, 31)
        Me.cmdAddUser.TabIndex = 5
        Me.cmdAddUser.Text = "Add User"
        Me.cmdAddUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddUser.UseVisualStyleBackColor = False
        '
        'dgUsers
        '
        Me.dgUsers.AllowUserToAddRows = False
        Me.dgUsers.AllowUserToDeleteRows = False
        Me.dgUsers.AllowUserToResizeColumns = False
        Me.dgUsers.AllowUserToResizeRows = False
        Me.dgUsers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgUsers.BackgroundColor = System.Drawing.Color.White
        Me.dgUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUsers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.title, Me.isAdmin})
        Me.dgUsers.GridColor = System.Drawing.Color.White
        Me.dgUsers.Location = New System.Drawing.Point(6, 6)
        Me.dgUsers.Name = "dgUsers"
        Me.dgUsers.ReadOnly = True
        Me.dgUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgUsers.Size = New System.Drawing.Size(480, 190)
        Me.dgUsers.TabIndex = 0
        '
        'title
        '
        Me.title.DataPropertyName = "title"
        Me.title.HeaderText = "Name"
        Me.title.Name = "title"
        Me.title.ReadOnly = True
        '
        'isAdmin
        '
        Me.isAdmin.DataPropertyName = "isAdmin"
        Me.isAdmin.HeaderText = "User Type"
        Me.isAdmin.Name = "isAdmin"
        Me.isAdmin.ReadOnly = True
        Me.isAdmin.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.isAdmin.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabBack
        '
        Me.tabBack.Controls.Add(Me.cmdRestore)
        Me.tabBack.Controls.Add(Me.Label4)
        Me.tabBack.Controls.Add(Me.Label3)
        Me.tabBack.Controls.Add(Me.Label2)
        Me.tabBack.Controls.Add(Me.GbButton1)
        Me.tabBack.Controls.Add(Me.cmdSelPath)
        Me.tabBack.Controls.Add(Me.txtBackuppath)
        Me.tabBack.Controls.Add(Me.Label1)
        Me.tabBack.Location = New System.Drawing.Point(4, 22)
        Me.tabBack.Name = "tabBack"
        Me.tabBack.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBack.Size = New System.Drawing.Size(492, 241)
        Me.tabBack.TabIndex = 1
        Me.tabBack.Text = "Database Managment"
        Me.tabBack.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(261, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Select database backup path and press backup now."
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
        Me.GbButton1.Image = My.Resources.icons.data_backup_icon
        Me.GbButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton1.Location = New System.Drawing.Point(284, 86)
        Me.GbButton1.Name = "GbButton1"
        Me.GbButton1.Size = New System.Drawing.Size(152, 36)
        Me.GbButton1.TabIndex = 3
        Me.GbButton1.Text = "Backup now"
        Me.GbButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton1.UseVisualStyleBackColor = False
        '
        'cmdSelPath
        '
        Me.cmdSelPath.BackColor = System.Drawing.Color.White
        Me.cmdSelPath.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSelPath.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdSelPath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSelPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelPath.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdSelPath.Image = My.Resources.icons.Folder_Open_icon
        Me.cmdSelPath.Location = New System.Drawing.Point(442, 55)
        Me.cmdSelPath.Name = "cmdSelPath"
        Me.cmdSelPath.Size = New System.Drawing.Size(31, 25)
        Me.cmdSelPath.TabIndex = 2
        Me.cmdSelPath.UseVisualStyleBackColor = False
        '
        'txtBackuppath
        '
        Me.txtBackuppath.AutoCap = False
        Me.txtBackuppath.AutoTab = True
        Me.txtBackuppath.BackColor = System.Drawing.Color.White
        Me.txtBackuppath.Location = New System.Drawing.Point(15, 55)
        Me.txtBackuppath.Multiline = True
        Me.txtBackuppath.MyLabel = Nothing
        Me.txtBackuppath.Name = "txtBackuppath"
        Me.txtBackuppath.ReadOnly = True
        Me.txtBackuppath.Size = New System.Drawing.Size(421, 25)
        Me.txtBackuppath.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Backup database"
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
        Me.cmdClose.Location = New System.Drawing.Point(432, 283)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(76, 31)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Restore database"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(330, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Press restore now and select a backup file to replace the data with."
        '
        'cmdRestore
        '
        Me.cmdRestore.BackColor = System.Drawing.Color.White
        Me.cmdRestore.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdRestore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdRestore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestore.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdRestore.Image = My.Resources.icons.Update16
        Me.cmdRestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRestore.Location = New System.Drawing.Point(284, 180)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(152, 36)
        Me.cmdRestore.TabIndex = 8
        Me.cmdRestore.Text = "Restore now"
        Me.cmdRestore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRestore.UseVisualStyleBackColor = False
        '
        'ofdRestoreFile
        '
        Me.ofdRestoreFile.Filter = "Luca backup file|*.lbp"
        '
        'SFDBackupFile
        '
        Me.SFDBackupFile.FileName = "LucaBackup"
        Me.SFDBackupFile.Filter = "Luca backup file|*.lbp"
        '
        'wkrBackup
        '
        Me.wkrBackup.WorkerReportsProgress = True
        Me.wkrBackup.WorkerSupportsCancellation = True
        '
        'frmAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cornsilk
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(524, 321)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administration"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBack.ResumeLayout(False)
        Me.tabBack.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tabBack As System.Windows.Forms.TabPage
    Friend WithEvents cmdClose As gbButton
    Friend WithEvents dgUsers As System.Windows.Forms.DataGridView
    Friend WithEvents cmdEditUser As gbButton
    Friend WithEvents cmdAddUser As gbButton
    Friend WithEvents txtEnbAuth As System.Windows.Forms.CheckBox
    Friend WithEvents title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents isAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdApplyUserSettings As gbButton
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBackuppath As gbTextBox
    Friend WithEvents cmdSelPath As gbButton
    Friend WithEvents GbButton1 As gbButton
    Friend WithEvents Label2 As Label
    Friend WithEvents SFDBackupFile As SaveFileDialog
    Friend WithEvents wkrBackup As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdRestore As gbButton
    Friend WithEvents ofdRestoreFile As OpenFileDialog
    Friend WithEvents wkRestore As System.ComponentModel.BackgroundWorker
End Class
