<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class shortcuts
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Quick Function", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Reports", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Masters", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Settings", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("New Invoice", 0)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Receipt", 1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Payment", 2)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Journal", 5)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Customers", 6)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Items and Services", 9)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Job Register", 13)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Voucher Register", 14)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Account Book", 11)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Accounts", 12)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Company", "company-building-icon-32.png")
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Configuration", 16)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Workers", 19)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Other Masters", 7)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Payroll ", 17)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Reports", "order-history-icon.png")
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Administration", 21)
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Cash Register", 22)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(shortcuts))
        Me.lvShortCuts = New System.Windows.Forms.ListView()
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'lvShortCuts
        '
        Me.lvShortCuts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvShortCuts.Dock = System.Windows.Forms.DockStyle.Fill
        ListViewGroup1.Header = "Quick Function"
        ListViewGroup1.Name = "Quick Function"
        ListViewGroup2.Header = "Reports"
        ListViewGroup2.Name = "Reports"
        ListViewGroup3.Header = "Masters"
        ListViewGroup3.Name = "Masters"
        ListViewGroup4.Header = "Settings"
        ListViewGroup4.Name = "Settings"
        Me.lvShortCuts.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4})
        Me.lvShortCuts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvShortCuts.HideSelection = False
        ListViewItem1.Group = ListViewGroup1
        ListViewItem1.Tag = "new_inv"
        ListViewItem1.ToolTipText = "Create new invoice "
        ListViewItem2.Group = ListViewGroup1
        ListViewItem2.Tag = "new_rec"
        ListViewItem2.ToolTipText = "Take  payment from your customers."
        ListViewItem3.Group = ListViewGroup1
        ListViewItem3.Tag = "new_pay"
        ListViewItem3.ToolTipText = "made payment to your workers, vendors, and expenses."
        ListViewItem4.Group = ListViewGroup1
        ListViewItem4.Tag = "new_jour"
        ListViewItem5.Group = ListViewGroup3
        ListViewItem5.Tag = "master_customers"
        ListViewItem5.ToolTipText = "Create new customer master"
        ListViewItem6.Group = ListViewGroup3
        ListViewItem6.Tag = "master_items"
        ListViewItem6.ToolTipText = "Create new item or service master"
        ListViewItem7.Group = ListViewGroup2
        ListViewItem7.Tag = "view_jobreg"
        ListViewItem7.ToolTipText = "View  bookings, assign jobs to workers "
        ListViewItem8.Group = ListViewGroup2
        ListViewItem8.Tag = "view_vcreg"
        ListViewItem9.Group = ListViewGroup2
        ListViewItem9.Tag = "view_accbook"
        ListViewItem9.ToolTipText = "View account report of various accounts like customers, vendors, workers, income" & _
            " and expense accounts etc."
        ListViewItem10.Group = ListViewGroup3
        ListViewItem10.Tag = "master_accounts"
        ListViewItem11.Group = ListViewGroup4
        ListViewItem11.Tag = "master_company"
        ListViewItem12.Group = ListViewGroup4
        ListViewItem12.Tag = "master_config"
        ListViewItem13.Group = ListViewGroup3
        ListViewItem13.Tag = "master_workers"
        ListViewItem14.Group = ListViewGroup3
        ListViewItem14.Tag = "master_others"
        ListViewItem15.Group = ListViewGroup1
        ListViewItem15.Tag = "new_payroll"
        ListViewItem16.Group = ListViewGroup2
        ListViewItem16.Tag = "view_reports"
        ListViewItem17.Group = ListViewGroup4
        ListViewItem17.Tag = "admin"
        ListViewItem17.ToolTipText = "Manage User Accounts, database backup and restoration"
        ListViewItem18.Group = ListViewGroup2
        ListViewItem18.Tag = "cash_reg"
        Me.lvShortCuts.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18})
        Me.lvShortCuts.LargeImageList = Me.IconList
        Me.lvShortCuts.Location = New System.Drawing.Point(0, 0)
        Me.lvShortCuts.MultiSelect = False
        Me.lvShortCuts.Name = "lvShortCuts"
        Me.lvShortCuts.ShowItemToolTips = True
        Me.lvShortCuts.Size = New System.Drawing.Size(699, 404)
        Me.lvShortCuts.TabIndex = 0
        Me.lvShortCuts.UseCompatibleStateImageBehavior = False
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("IconList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "invoice-icon.png")
        Me.IconList.Images.SetKeyName(1, "Receipt-3-icon.png")
        Me.IconList.Images.SetKeyName(2, "payment-icon.png")
        Me.IconList.Images.SetKeyName(3, "Purchase.png")
        Me.IconList.Images.SetKeyName(4, "bank-icon.png")
        Me.IconList.Images.SetKeyName(5, "Journal.png")
        Me.IconList.Images.SetKeyName(6, "Users-icon 32.png")
        Me.IconList.Images.SetKeyName(7, "Others.png")
        Me.IconList.Images.SetKeyName(8, "Accounts.png")
        Me.IconList.Images.SetKeyName(9, "product-icon.png")
        Me.IconList.Images.SetKeyName(10, "Sales-report32.png")
        Me.IconList.Images.SetKeyName(11, "books-icon.png")
        Me.IconList.Images.SetKeyName(12, "reports-icon.png")
        Me.IconList.Images.SetKeyName(13, "JobRegister.png")
        Me.IconList.Images.SetKeyName(14, "VoucherRegister.png")
        Me.IconList.Images.SetKeyName(15, "company-building-icon-32.png")
        Me.IconList.Images.SetKeyName(16, "Setting-icon32.png")
        Me.IconList.Images.SetKeyName(17, "office-women-glasses-icon.png")
        Me.IconList.Images.SetKeyName(18, "order-history-icon.png")
        Me.IconList.Images.SetKeyName(19, "WorkerStich.png")
        Me.IconList.Images.SetKeyName(20, "search-icon.png")
        Me.IconList.Images.SetKeyName(21, "settings-icon.png")
        Me.IconList.Images.SetKeyName(22, "coins-icon.png")
        '
        'shortcuts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lvShortCuts)
        Me.Name = "shortcuts"
        Me.Size = New System.Drawing.Size(699, 404)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvShortCuts As System.Windows.Forms.ListView
    Friend WithEvents IconList As System.Windows.Forms.ImageList

End Class
