<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkAllocation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkAllocation))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblLineSR = New System.Windows.Forms.Label()
        Me.txtFinalLocation = New QUATATIX.gbComboBox(Me.components)
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtTrialDone = New QUATATIX.gbComboBox(Me.components)
        Me.txtTrialDate = New QUATATIX.gbDateBox(Me.components)
        Me.txtDeliveredDate = New QUATATIX.gbDateBox(Me.components)
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblDelivered = New System.Windows.Forms.Label()
        Me.txtDelivered = New QUATATIX.gbComboBox(Me.components)
        Me.cmdUpdateJobCard = New QUATATIX.gbButton(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtStatus = New QUATATIX.gbComboBox(Me.components)
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New QUATATIX.gbTextBox(Me.components)
        Me.txtCurrentProcess = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQnt = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtItem = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDelDate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInvDate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtInvNum = New System.Windows.Forms.Label()
        Me.pnlProcess = New System.Windows.Forms.Panel()
        Me.GbButton1 = New QUATATIX.gbButton(Me.components)
        Me.cmdCLose = New QUATATIX.gbButton(Me.components)
        Me.cmdUpdateProcess = New QUATATIX.gbButton(Me.components)
        Me.pnlPayDetails = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtRate = New QUATATIX.gbNumBox(Me.components)
        Me.txtQtn = New QUATATIX.gbNumBox(Me.components)
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtWages = New QUATATIX.gbNumBox(Me.components)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPaid = New QUATATIX.gbComboBox(Me.components)
        Me.txtCompletedDate = New QUATATIX.gbDateBox(Me.components)
        Me.txtWorkerDelDate = New QUATATIX.gbDateBox(Me.components)
        Me.txtAssignDate = New QUATATIX.gbDateBox(Me.components)
        Me.txtProcessRemark = New QUATATIX.gbTextBox(Me.components)
        Me.txtLocation = New QUATATIX.gbComboBox(Me.components)
        Me.txtProcessStatus = New QUATATIX.gbComboBox(Me.components)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtWorkerCategory = New QUATATIX.gbComboBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtWorker = New QUATATIX.gbComboBox(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtProcess = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgProcess = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgRecords = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GbButton3 = New QUATATIX.gbButton(Me.components)
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.drAttachment = New Microsoft.VisualBasic.PowerPacks.DataRepeater()
        Me.lblAttachmentRemark = New System.Windows.Forms.Label()
        Me.txtPath = New QUATATIX.gbTextBox(Me.components)
        Me.picAttachment = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlProcess.SuspendLayout()
        Me.pnlPayDetails.SuspendLayout()
        CType(Me.dgProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.drAttachment.ItemTemplate.SuspendLayout()
        Me.drAttachment.SuspendLayout()
        CType(Me.picAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.pnlProcess)
        Me.Panel1.Controls.Add(Me.dgProcess)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(902, 518)
        Me.Panel1.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.lblLineSR)
        Me.Panel2.Controls.Add(Me.txtFinalLocation)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.txtTrialDone)
        Me.Panel2.Controls.Add(Me.txtTrialDate)
        Me.Panel2.Controls.Add(Me.txtDeliveredDate)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.lblDelivered)
        Me.Panel2.Controls.Add(Me.txtDelivered)
        Me.Panel2.Controls.Add(Me.cmdUpdateJobCard)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txtStatus)
        Me.Panel2.Controls.Add(Me.lblRemark)
        Me.Panel2.Controls.Add(Me.txtRemark)
        Me.Panel2.Controls.Add(Me.txtCurrentProcess)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtQnt)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtItem)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtUser)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txtDelDate)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtCustomer)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtInvDate)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtInvNum)
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(498, 286)
        Me.Panel2.TabIndex = 29
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(191, 31)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(24, 13)
        Me.Label28.TabIndex = 56
        Me.Label28.Text = "SR"
        '
        'lblLineSR
        '
        Me.lblLineSR.AutoSize = True
        Me.lblLineSR.Location = New System.Drawing.Point(221, 31)
        Me.lblLineSR.Name = "lblLineSR"
        Me.lblLineSR.Size = New System.Drawing.Size(31, 13)
        Me.lblLineSR.TabIndex = 57
        Me.lblLineSR.Text = "0000"
        '
        'txtFinalLocation
        '
        Me.txtFinalLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFinalLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtFinalLocation.DefaultValue = CType(0, Long)
        Me.txtFinalLocation.EndOFListRequired = False
        Me.txtFinalLocation.FormattingEnabled = True
        Me.txtFinalLocation.Location = New System.Drawing.Point(345, 201)
        Me.txtFinalLocation.MyLabel = Nothing
        Me.txtFinalLocation.Name = "txtFinalLocation"
        Me.txtFinalLocation.Size = New System.Drawing.Size(137, 21)
        Me.txtFinalLocation.TabIndex = 54
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(252, 204)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 13)
        Me.Label27.TabIndex = 55
        Me.Label27.Text = "Final Location"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(264, 60)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 13)
        Me.Label26.TabIndex = 52
        Me.Label26.Text = "Trial Status"
        '
        'txtTrialDone
        '
        Me.txtTrialDone.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTrialDone.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtTrialDone.DefaultValue = CType(0, Long)
        Me.txtTrialDone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTrialDone.EndOFListRequired = False
        Me.txtTrialDone.FormattingEnabled = True
        Me.txtTrialDone.Location = New System.Drawing.Point(369, 57)
        Me.txtTrialDone.MyLabel = Nothing
        Me.txtTrialDone.Name = "txtTrialDone"
        Me.txtTrialDone.Size = New System.Drawing.Size(113, 21)
        Me.txtTrialDone.TabIndex = 53
        '
        'txtTrialDate
        '
        Me.txtTrialDate.AutoCap = False
        Me.txtTrialDate.AutoTab = True
        Me.txtTrialDate.BackColor = System.Drawing.Color.White
        Me.txtTrialDate.Location = New System.Drawing.Point(369, 31)
        Me.txtTrialDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.txtTrialDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.txtTrialDate.MyLabel = Nothing
        Me.txtTrialDate.Name = "txtTrialDate"
        Me.txtTrialDate.Size = New System.Drawing.Size(113, 20)
        Me.txtTrialDate.TabIndex = 51
        Me.txtTrialDate.Value = Nothing
        '
        'txtDeliveredDate
        '
        Me.txtDeliveredDate.AutoCap = False
        Me.txtDeliveredDate.AutoTab = True
        Me.txtDeliveredDate.BackColor = System.Drawing.Color.White
        Me.txtDeliveredDate.Location = New System.Drawing.Point(107, 254)
        Me.txtDeliveredDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.txtDeliveredDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.txtDeliveredDate.MyLabel = Nothing
        Me.txtDeliveredDate.Name = "txtDeliveredDate"
        Me.txtDeliveredDate.Size = New System.Drawing.Size(129, 20)
        Me.txtDeliveredDate.TabIndex = 49
        Me.txtDeliveredDate.Value = Nothing
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 256)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(92, 13)
        Me.Label25.TabIndex = 50
        Me.Label25.Text = "Delivered Date"
        '
        'lblDelivered
        '
        Me.lblDelivered.AutoSize = True
        Me.lblDelivered.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelivered.Location = New System.Drawing.Point(3, 231)
        Me.lblDelivered.Name = "lblDelivered"
        Me.lblDelivered.Size = New System.Drawing.Size(61, 13)
        Me.lblDelivered.TabIndex = 47
        Me.lblDelivered.Text = "Delivered"
        '
        'txtDelivered
        '
        Me.txtDelivered.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtDelivered.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtDelivered.DefaultValue = CType(0, Long)
        Me.txtDelivered.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtDelivered.EndOFListRequired = False
        Me.txtDelivered.FormattingEnabled = True
        Me.txtDelivered.Location = New System.Drawing.Point(107, 227)
        Me.txtDelivered.MyLabel = Nothing
        Me.txtDelivered.Name = "txtDelivered"
        Me.txtDelivered.Size = New System.Drawing.Size(129, 21)
        Me.txtDelivered.TabIndex = 48
        '
        'cmdUpdateJobCard
        '
        Me.cmdUpdateJobCard.BackColor = System.Drawing.Color.White
        Me.cmdUpdateJobCard.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdUpdateJobCard.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdUpdateJobCard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdUpdateJobCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUpdateJobCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateJobCard.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdUpdateJobCard.Image = My.Resources.icons.Update16
        Me.cmdUpdateJobCard.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdUpdateJobCard.Location = New System.Drawing.Point(306, 246)
        Me.cmdUpdateJobCard.Name = "cmdUpdateJobCard"
        Me.cmdUpdateJobCard.Size = New System.Drawing.Size(176, 33)
        Me.cmdUpdateJobCard.TabIndex = 41
        Me.cmdUpdateJobCard.Text = "Update Job Card Status"
        Me.cmdUpdateJobCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdUpdateJobCard.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 201)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Status"
        '
        'txtStatus
        '
        Me.txtStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtStatus.DefaultValue = CType(0, Long)
        Me.txtStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtStatus.EndOFListRequired = False
        Me.txtStatus.FormattingEnabled = True
        Me.txtStatus.Location = New System.Drawing.Point(107, 201)
        Me.txtStatus.MyLabel = Nothing
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(129, 21)
        Me.txtStatus.TabIndex = 46
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.Location = New System.Drawing.Point(3, 138)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(50, 13)
        Me.lblRemark.TabIndex = 43
        Me.lblRemark.Text = "Remark"
        '
        'txtRemark
        '
        Me.txtRemark.AutoCap = False
        Me.txtRemark.AutoTab = True
        Me.txtRemark.BackColor = System.Drawing.Color.White
        Me.txtRemark.Location = New System.Drawing.Point(107, 138)
        Me.txtRemark.Multiline = True
        Me.txtRemark.MyLabel = Nothing
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(375, 55)
        Me.txtRemark.TabIndex = 44
        '
        'txtCurrentProcess
        '
        Me.txtCurrentProcess.AutoSize = True
        Me.txtCurrentProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrentProcess.Location = New System.Drawing.Point(363, 107)
        Me.txtCurrentProcess.Name = "txtCurrentProcess"
        Me.txtCurrentProcess.Size = New System.Drawing.Size(82, 13)
        Me.txtCurrentProcess.TabIndex = 42
        Me.txtCurrentProcess.Text = "Current Process"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(261, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 13)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Current Process"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Quantity"
        '
        'txtQnt
        '
        Me.txtQnt.AutoSize = True
        Me.txtQnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQnt.Location = New System.Drawing.Point(107, 107)
        Me.txtQnt.Name = "txtQnt"
        Me.txtQnt.Size = New System.Drawing.Size(31, 13)
        Me.txtQnt.TabIndex = 40
        Me.txtQnt.Text = "0000"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Item"
        '
        'txtItem
        '
        Me.txtItem.AutoSize = True
        Me.txtItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem.Location = New System.Drawing.Point(107, 81)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(31, 13)
        Me.txtItem.TabIndex = 38
        Me.txtItem.Text = "0000"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(252, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "User"
        '
        'txtUser
        '
        Me.txtUser.AutoSize = True
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(345, 227)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(31, 13)
        Me.txtUser.TabIndex = 36
        Me.txtUser.Text = "0000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(264, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Trial Date"
        '
        'txtDelDate
        '
        Me.txtDelDate.AutoSize = True
        Me.txtDelDate.Location = New System.Drawing.Point(366, 7)
        Me.txtDelDate.Name = "txtDelDate"
        Me.txtDelDate.Size = New System.Drawing.Size(25, 13)
        Me.txtDelDate.TabIndex = 32
        Me.txtDelDate.Text = "000"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(264, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Deleiery Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Customer Name"
        '
        'txtCustomer
        '
        Me.txtCustomer.AutoSize = True
        Me.txtCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtCustomer.Location = New System.Drawing.Point(107, 6)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(39, 15)
        Me.txtCustomer.TabIndex = 30
        Me.txtCustomer.Text = "0000"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Invoice #"
        '
        'txtInvDate
        '
        Me.txtInvDate.AutoSize = True
        Me.txtInvDate.Location = New System.Drawing.Point(107, 59)
        Me.txtInvDate.Name = "txtInvDate"
        Me.txtInvDate.Size = New System.Drawing.Size(31, 13)
        Me.txtInvDate.TabIndex = 29
        Me.txtInvDate.Text = "0000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Invoice Date"
        '
        'txtInvNum
        '
        Me.txtInvNum.AutoSize = True
        Me.txtInvNum.Location = New System.Drawing.Point(107, 31)
        Me.txtInvNum.Name = "txtInvNum"
        Me.txtInvNum.Size = New System.Drawing.Size(31, 13)
        Me.txtInvNum.TabIndex = 28
        Me.txtInvNum.Text = "0000"
        '
        'pnlProcess
        '
        Me.pnlProcess.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlProcess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlProcess.Controls.Add(Me.GbButton1)
        Me.pnlProcess.Controls.Add(Me.cmdCLose)
        Me.pnlProcess.Controls.Add(Me.cmdUpdateProcess)
        Me.pnlProcess.Controls.Add(Me.pnlPayDetails)
        Me.pnlProcess.Controls.Add(Me.txtCompletedDate)
        Me.pnlProcess.Controls.Add(Me.txtWorkerDelDate)
        Me.pnlProcess.Controls.Add(Me.txtAssignDate)
        Me.pnlProcess.Controls.Add(Me.txtProcessRemark)
        Me.pnlProcess.Controls.Add(Me.txtLocation)
        Me.pnlProcess.Controls.Add(Me.txtProcessStatus)
        Me.pnlProcess.Controls.Add(Me.Label22)
        Me.pnlProcess.Controls.Add(Me.Label21)
        Me.pnlProcess.Controls.Add(Me.Label19)
        Me.pnlProcess.Controls.Add(Me.Label18)
        Me.pnlProcess.Controls.Add(Me.Label17)
        Me.pnlProcess.Controls.Add(Me.Label16)
        Me.pnlProcess.Controls.Add(Me.txtWorkerCategory)
        Me.pnlProcess.Controls.Add(Me.Label15)
        Me.pnlProcess.Controls.Add(Me.txtWorker)
        Me.pnlProcess.Controls.Add(Me.Label13)
        Me.pnlProcess.Controls.Add(Me.txtProcess)
        Me.pnlProcess.Controls.Add(Me.Label10)
        Me.pnlProcess.Enabled = False
        Me.pnlProcess.Location = New System.Drawing.Point(521, 12)
        Me.pnlProcess.Name = "pnlProcess"
        Me.pnlProcess.Size = New System.Drawing.Size(372, 501)
        Me.pnlProcess.TabIndex = 28
        '
        'GbButton1
        '
        Me.GbButton1.BackColor = System.Drawing.Color.White
        Me.GbButton1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.GbButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.GbButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.GbButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GbButton1.Image = My.Resources.icons.print16
        Me.GbButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton1.Location = New System.Drawing.Point(13, 458)
        Me.GbButton1.Name = "GbButton1"
        Me.GbButton1.Size = New System.Drawing.Size(141, 33)
        Me.GbButton1.TabIndex = 42
        Me.GbButton1.Text = "&Print Allotment Slip"
        Me.GbButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton1.UseVisualStyleBackColor = False
        '
        'cmdCLose
        '
        Me.cmdCLose.BackColor = System.Drawing.Color.White
        Me.cmdCLose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCLose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCLose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdCLose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCLose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCLose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCLose.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdCLose.Image = My.Resources.icons.Actions_window_close_icon_16
        Me.cmdCLose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCLose.Location = New System.Drawing.Point(288, 458)
        Me.cmdCLose.Name = "cmdCLose"
        Me.cmdCLose.Size = New System.Drawing.Size(74, 33)
        Me.cmdCLose.TabIndex = 41
        Me.cmdCLose.Text = "Close"
        Me.cmdCLose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCLose.UseVisualStyleBackColor = False
        '
        'cmdUpdateProcess
        '
        Me.cmdUpdateProcess.BackColor = System.Drawing.Color.White
        Me.cmdUpdateProcess.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdUpdateProcess.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdUpdateProcess.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdUpdateProcess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUpdateProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateProcess.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmdUpdateProcess.Image = My.Resources.icons.Update16
        Me.cmdUpdateProcess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdUpdateProcess.Location = New System.Drawing.Point(160, 458)
        Me.cmdUpdateProcess.Name = "cmdUpdateProcess"
        Me.cmdUpdateProcess.Size = New System.Drawing.Size(122, 33)
        Me.cmdUpdateProcess.TabIndex = 9
        Me.cmdUpdateProcess.Text = "Update Process"
        Me.cmdUpdateProcess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdUpdateProcess.UseVisualStyleBackColor = False
        '
        'pnlPayDetails
        '
        Me.pnlPayDetails.Controls.Add(Me.Label24)
        Me.pnlPayDetails.Controls.Add(Me.txtRate)
        Me.pnlPayDetails.Controls.Add(Me.txtQtn)
        Me.pnlPayDetails.Controls.Add(Me.Label23)
        Me.pnlPayDetails.Controls.Add(Me.txtWages)
        Me.pnlPayDetails.Controls.Add(Me.Label20)
        Me.pnlPayDetails.Controls.Add(Me.Label14)
        Me.pnlPayDetails.Controls.Add(Me.txtPaid)
        Me.pnlPayDetails.Location = New System.Drawing.Point(4, 330)
        Me.pnlPayDetails.Name = "pnlPayDetails"
        Me.pnlPayDetails.Size = New System.Drawing.Size(358, 79)
        Me.pnlPayDetails.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(212, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 13)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "Rate"
        '
        'txtRate
        '
        Me.txtRate.AllowNegetive = False
        Me.txtRate.AutoCap = False
        Me.txtRate.AutoTab = True
        Me.txtRate.BackColor = System.Drawing.Color.White
        Me.txtRate.CurrencySymbol = True
        Me.txtRate.DecimalPlaces = 0
        Me.txtRate.Location = New System.Drawing.Point(255, 13)
        Me.txtRate.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtRate.MyLabel = Nothing
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(94, 20)
        Me.txtRate.TabIndex = 1
        Me.txtRate.Text = "₹ 0"
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtQtn
        '
        Me.txtQtn.AllowNegetive = False
        Me.txtQtn.AutoCap = False
        Me.txtQtn.AutoTab = True
        Me.txtQtn.BackColor = System.Drawing.Color.White
        Me.txtQtn.CurrencySymbol = False
        Me.txtQtn.DecimalPlaces = 0
        Me.txtQtn.Location = New System.Drawing.Point(121, 13)
        Me.txtQtn.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtQtn.MyLabel = Nothing
        Me.txtQtn.Name = "txtQtn"
        Me.txtQtn.ReadOnly = True
        Me.txtQtn.Size = New System.Drawing.Size(83, 20)
        Me.txtQtn.TabIndex = 0
        Me.txtQtn.TabStop = False
        Me.txtQtn.Text = "0"
        Me.txtQtn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQtn.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 13)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "Qty."
        '
        'txtWages
        '
        Me.txtWages.AllowNegetive = False
        Me.txtWages.AutoCap = False
        Me.txtWages.AutoTab = True
        Me.txtWages.BackColor = System.Drawing.Color.White
        Me.txtWages.CurrencySymbol = True
        Me.txtWages.DecimalPlaces = 0
        Me.txtWages.Location = New System.Drawing.Point(121, 42)
        Me.txtWages.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtWages.MyLabel = Nothing
        Me.txtWages.Name = "txtWages"
        Me.txtWages.Size = New System.Drawing.Size(110, 20)
        Me.txtWages.TabIndex = 2
        Me.txtWages.Text = "₹ 0"
        Me.txtWages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWages.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(237, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "Paid"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Wages"
        '
        'txtPaid
        '
        Me.txtPaid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPaid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtPaid.DefaultValue = CType(0, Long)
        Me.txtPaid.EndOFListRequired = False
        Me.txtPaid.FormattingEnabled = True
        Me.txtPaid.Location = New System.Drawing.Point(278, 42)
        Me.txtPaid.MyLabel = Nothing
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.Size = New System.Drawing.Size(71, 21)
        Me.txtPaid.TabIndex = 3
        '
        'txtCompletedDate
        '
        Me.txtCompletedDate.AutoCap = False
        Me.txtCompletedDate.AutoTab = True
        Me.txtCompletedDate.BackColor = System.Drawing.Color.White
        Me.txtCompletedDate.Location = New System.Drawing.Point(150, 148)
        Me.txtCompletedDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.txtCompletedDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.txtCompletedDate.MyLabel = Nothing
        Me.txtCompletedDate.Name = "txtCompletedDate"
        Me.txtCompletedDate.Size = New System.Drawing.Size(212, 20)
        Me.txtCompletedDate.TabIndex = 4
        Me.txtCompletedDate.Value = Nothing
        '
        'txtWorkerDelDate
        '
        Me.txtWorkerDelDate.AutoCap = False
        Me.txtWorkerDelDate.AutoTab = True
        Me.txtWorkerDelDate.BackColor = System.Drawing.Color.White
        Me.txtWorkerDelDate.Location = New System.Drawing.Point(150, 120)
        Me.txtWorkerDelDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.txtWorkerDelDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.txtWorkerDelDate.MyLabel = Nothing
        Me.txtWorkerDelDate.Name = "txtWorkerDelDate"
        Me.txtWorkerDelDate.Size = New System.Drawing.Size(212, 20)
        Me.txtWorkerDelDate.TabIndex = 3
        Me.txtWorkerDelDate.Value = Nothing
        '
        'txtAssignDate
        '
        Me.txtAssignDate.AutoCap = False
        Me.txtAssignDate.AutoTab = True
        Me.txtAssignDate.BackColor = System.Drawing.Color.White
        Me.txtAssignDate.Location = New System.Drawing.Point(150, 92)
        Me.txtAssignDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.txtAssignDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.txtAssignDate.MyLabel = Nothing
        Me.txtAssignDate.Name = "txtAssignDate"
        Me.txtAssignDate.Size = New System.Drawing.Size(212, 20)
        Me.txtAssignDate.TabIndex = 2
        Me.txtAssignDate.Value = Nothing
        '
        'txtProcessRemark
        '
        Me.txtProcessRemark.AutoCap = False
        Me.txtProcessRemark.AutoTab = True
        Me.txtProcessRemark.BackColor = System.Drawing.Color.White
        Me.txtProcessRemark.Location = New System.Drawing.Point(150, 208)
        Me.txtProcessRemark.Multiline = True
        Me.txtProcessRemark.MyLabel = Nothing
        Me.txtProcessRemark.Name = "txtProcessRemark"
        Me.txtProcessRemark.Size = New System.Drawing.Size(212, 91)
        Me.txtProcessRemark.TabIndex = 6
        '
        'txtLocation
        '
        Me.txtLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtLocation.DefaultValue = CType(0, Long)
        Me.txtLocation.EndOFListRequired = False
        Me.txtLocation.FormattingEnabled = True
        Me.txtLocation.Location = New System.Drawing.Point(150, 176)
        Me.txtLocation.MyLabel = Nothing
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(212, 21)
        Me.txtLocation.TabIndex = 5
        '
        'txtProcessStatus
        '
        Me.txtProcessStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtProcessStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtProcessStatus.DefaultValue = CType(0, Long)
        Me.txtProcessStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtProcessStatus.EndOFListRequired = False
        Me.txtProcessStatus.FormattingEnabled = True
        Me.txtProcessStatus.Location = New System.Drawing.Point(137, 426)
        Me.txtProcessStatus.MyLabel = Nothing
        Me.txtProcessStatus.Name = "txtProcessStatus"
        Me.txtProcessStatus.Size = New System.Drawing.Size(225, 21)
        Me.txtProcessStatus.TabIndex = 8
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 208)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Remark"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 180)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 13)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Location"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(10, 152)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(121, 13)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Job Completed Date"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(10, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 13)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Job Del. Date"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 96)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 13)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Job Assign Date"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 426)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Status"
        '
        'txtWorkerCategory
        '
        Me.txtWorkerCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtWorkerCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtWorkerCategory.DefaultValue = CType(0, Long)
        Me.txtWorkerCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtWorkerCategory.EndOFListRequired = False
        Me.txtWorkerCategory.FormattingEnabled = True
        Me.txtWorkerCategory.Items.AddRange(New Object() {"Process Wise Workers", "Show All Workers"})
        Me.txtWorkerCategory.Location = New System.Drawing.Point(150, 36)
        Me.txtWorkerCategory.MyLabel = Nothing
        Me.txtWorkerCategory.Name = "txtWorkerCategory"
        Me.txtWorkerCategory.Size = New System.Drawing.Size(212, 21)
        Me.txtWorkerCategory.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Worker Category"
        '
        'txtWorker
        '
        Me.txtWorker.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtWorker.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtWorker.DefaultValue = CType(0, Long)
        Me.txtWorker.EndOFListRequired = False
        Me.txtWorker.FormattingEnabled = True
        Me.txtWorker.Location = New System.Drawing.Point(150, 64)
        Me.txtWorker.MyLabel = Nothing
        Me.txtWorker.Name = "txtWorker"
        Me.txtWorker.Size = New System.Drawing.Size(212, 21)
        Me.txtWorker.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Worker"
        '
        'txtProcess
        '
        Me.txtProcess.AutoSize = True
        Me.txtProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProcess.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtProcess.Location = New System.Drawing.Point(147, 10)
        Me.txtProcess.Name = "txtProcess"
        Me.txtProcess.Size = New System.Drawing.Size(100, 15)
        Me.txtProcess.TabIndex = 29
        Me.txtProcess.Text = "Process Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Process"
        '
        'dgProcess
        '
        Me.dgProcess.AllowUserToAddRows = False
        Me.dgProcess.AllowUserToDeleteRows = False
        Me.dgProcess.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgProcess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgProcess.Location = New System.Drawing.Point(12, 326)
        Me.dgProcess.MultiSelect = False
        Me.dgProcess.Name = "dgProcess"
        Me.dgProcess.ReadOnly = True
        Me.dgProcess.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgProcess.Size = New System.Drawing.Size(503, 187)
        Me.dgProcess.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 306)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Process"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(916, 550)
        Me.TabControl1.TabIndex = 30
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(908, 524)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Genral Information"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgRecords)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(908, 524)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Measurment"
        Me.TabPage2.UseVisualStyleBackColor = True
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
        Me.dgRecords.Location = New System.Drawing.Point(3, 3)
        Me.dgRecords.MultiSelect = False
        Me.dgRecords.Name = "dgRecords"
        Me.dgRecords.ReadOnly = True
        Me.dgRecords.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgRecords.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgRecords.Size = New System.Drawing.Size(902, 473)
        Me.dgRecords.TabIndex = 9
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.GbButton3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(3, 476)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(902, 45)
        Me.Panel4.TabIndex = 8
        '
        'GbButton3
        '
        Me.GbButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbButton3.BackColor = System.Drawing.Color.White
        Me.GbButton3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.GbButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GbButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbButton3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GbButton3.Image = CType(resources.GetObject("GbButton3.Image"), System.Drawing.Image)
        Me.GbButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GbButton3.Location = New System.Drawing.Point(810, 9)
        Me.GbButton3.Name = "GbButton3"
        Me.GbButton3.Size = New System.Drawing.Size(80, 30)
        Me.GbButton3.TabIndex = 6
        Me.GbButton3.Text = "&Close"
        Me.GbButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GbButton3.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.drAttachment)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(908, 524)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Attachments"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'drAttachment
        '
        Me.drAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'drAttachment.ItemTemplate
        '
        Me.drAttachment.ItemTemplate.AutoSize = True
        Me.drAttachment.ItemTemplate.Controls.Add(Me.lblAttachmentRemark)
        Me.drAttachment.ItemTemplate.Controls.Add(Me.txtPath)
        Me.drAttachment.ItemTemplate.Controls.Add(Me.picAttachment)
        Me.drAttachment.ItemTemplate.Size = New System.Drawing.Size(900, 483)
        Me.drAttachment.Location = New System.Drawing.Point(0, 0)
        Me.drAttachment.Name = "drAttachment"
        Me.drAttachment.Size = New System.Drawing.Size(908, 524)
        Me.drAttachment.TabIndex = 0
        Me.drAttachment.Text = "drAttachments"
        '
        'lblAttachmentRemark
        '
        Me.lblAttachmentRemark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAttachmentRemark.AutoSize = True
        Me.lblAttachmentRemark.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttachmentRemark.ForeColor = System.Drawing.Color.Black
        Me.lblAttachmentRemark.Location = New System.Drawing.Point(3, 454)
        Me.lblAttachmentRemark.Name = "lblAttachmentRemark"
        Me.lblAttachmentRemark.Size = New System.Drawing.Size(53, 17)
        Me.lblAttachmentRemark.TabIndex = 3
        Me.lblAttachmentRemark.Text = "Label29"
        '
        'txtPath
        '
        Me.txtPath.AutoCap = False
        Me.txtPath.AutoTab = True
        Me.txtPath.BackColor = System.Drawing.Color.White
        Me.txtPath.Location = New System.Drawing.Point(247, 177)
        Me.txtPath.Multiline = True
        Me.txtPath.MyLabel = Nothing
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(177, 51)
        Me.txtPath.TabIndex = 2
        Me.txtPath.Visible = False
        '
        'picAttachment
        '
        Me.picAttachment.Location = New System.Drawing.Point(3, 3)
        Me.picAttachment.Name = "picAttachment"
        Me.picAttachment.Size = New System.Drawing.Size(177, 168)
        Me.picAttachment.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAttachment.TabIndex = 0
        Me.picAttachment.TabStop = False
        '
        'frmWorkAllocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCLose
        Me.ClientSize = New System.Drawing.Size(916, 550)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkAllocation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Work Allocation"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlProcess.ResumeLayout(False)
        Me.pnlProcess.PerformLayout()
        Me.pnlPayDetails.ResumeLayout(False)
        Me.pnlPayDetails.PerformLayout()
        CType(Me.dgProcess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.drAttachment.ItemTemplate.ResumeLayout(False)
        Me.drAttachment.ItemTemplate.PerformLayout()
        Me.drAttachment.ResumeLayout(False)
        Me.drAttachment.PerformLayout()
        CType(Me.picAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgProcess As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlProcess As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtProcess As System.Windows.Forms.Label
    Friend WithEvents txtWorker As QUATATIX.gbComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtWorkerCategory As QUATATIX.gbComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtWages As gbNumBox
    Friend WithEvents txtPaid As gbComboBox
    Friend WithEvents txtProcessStatus As gbComboBox
    Friend WithEvents txtLocation As gbComboBox
    Friend WithEvents txtProcessRemark As QUATATIX.gbTextBox
    Friend WithEvents txtCompletedDate As gbDateBox
    Friend WithEvents txtWorkerDelDate As gbDateBox
    Friend WithEvents txtAssignDate As gbDateBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As gbComboBox
    Friend WithEvents lblRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As QUATATIX.gbTextBox
    Friend WithEvents txtCurrentProcess As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtQnt As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtItem As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDelDate As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCustomer As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInvDate As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInvNum As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dgRecords As System.Windows.Forms.DataGridView
    Friend WithEvents txtQtn As gbNumBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtRate As gbNumBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents pnlPayDetails As System.Windows.Forms.Panel
    Friend WithEvents cmdUpdateProcess As gbButton
    Friend WithEvents cmdUpdateJobCard As gbButton
    Friend WithEvents lblDelivered As System.Windows.Forms.Label
    Friend WithEvents txtDelivered As gbComboBox
    Friend WithEvents txtDeliveredDate As gbDateBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmdCLose As gbButton
    Friend WithEvents txtTrialDate As gbDateBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTrialDone As gbComboBox
    Friend WithEvents GbButton3 As gbButton
    Friend WithEvents txtFinalLocation As gbComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GbButton1 As gbButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents drAttachment As Microsoft.VisualBasic.PowerPacks.DataRepeater
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblLineSR As System.Windows.Forms.Label
    Friend WithEvents picAttachment As System.Windows.Forms.PictureBox
    Friend WithEvents txtPath As gbTextBox
    Friend WithEvents lblAttachmentRemark As System.Windows.Forms.Label
End Class
