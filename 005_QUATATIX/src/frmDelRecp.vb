' Serves a counter where a customer's order lines are looked up, marked as delivered and paid for
' with a receipt. The grid is filled either by picking a customer in txtCustomer or by typing an
' invoice number into GbTextBox1. Both paths set lblCustomer's text and Tag to the customer's
' account and show its balance. A receipt can't be made until one of these look-ups has set that
' Tag. A receipt is built once per form into the Recp field, and printing uses the voucher it
' saved.
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common
Public Class frmDelRecp
    ''' <summary>
    ''' Holds the receipt voucher made by MakeReceipt. While it is Nothing no receipt exists; once
    ''' set, it blocks a second receipt and gives the print button its voucher id.
    ''' </summary>
    Dim Recp As Voucher

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Clicking the balance label opens the account whose id lblCustomer's Tag carries. Before any
    ''' look-up the Tag is Nothing and the click does nothing.
    ''' </summary>
    Private Sub GbBoxLabel1_Click(sender As System.Object, e As System.EventArgs) Handles lblBalance.Click
        If Not IsNothing(lblCustomer.Tag) Then frmAccountBook.OpenAccountByID(lblCustomer.Tag, Nothing)
    End Sub

    ''' <summary>
    ''' Sets up the customer picker's columns and feeds it the customers list. The hidden PkID
    ''' column is the value member, so the selected row's pkid is the account id used for the grid,
    ''' balance and receipt.
    ''' </summary>
    Private Sub CustomerBind()
        txtCustomer.Columns.Clear()
        txtCustomer.Columns.Add("title", "Name", True, True, 0, 1)
        txtCustomer.Columns.Add("email", "Email", True, True, 1, 1)
        txtCustomer.Columns.Add("mobile", "Mobile", True, True, 2, 1)
        txtCustomer.Columns.Add("code", "Acc Code", True, True, 3, 2)
        txtCustomer.Columns.Add("company", "Company", True, True, 4, 1)
        txtCustomer.Columns.Add("PkID", "id", False, False, 5, 1)
        txtCustomer.Columns.Add("address", "Title", False, False, 6, 1)
        txtCustomer.Columns.Add("contact", "Title", False, False, 7, 1)
        txtCustomer.Columns.Add("imageid", "imageid", False, False, 7, 1)
        txtCustomer.DisplayMember = "title"
        txtCustomer.ValueMember = "PkID"
        ' DisplayMember and ValueMember are set before DataSource, so the binding uses them from
        ' the start.
        txtCustomer.DataSource = MyCompany.Database.CustomersSelect
        txtCustomer.Records.Columns("title").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    End Sub

    Private Sub frmDelRecp_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The dashboard counts the deliveries made here.
        frmDashboard.RefreshHighlights()
        ' The form disposes itself after the refresh, so a closed instance can't be shown again
        ' and callers need a new one.
        Me.Dispose()
    End Sub

    Private Sub frmDelRecp_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form, which runs the closing handler above.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmDelRecp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub

    Private Sub frmDelRecp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CustomerBind()
        lblCurrentDate.Text = "Current Date : " + CurrentDateLabel()
        txtReceiptAccount.DisplayMember = "title"
        txtReceiptAccount.ValueMember = "pkid"
        ' Each account returned here can take the receipt; its pkid becomes the debit account in
        ' MakeReceipt.
        txtReceiptAccount.DataSource = MyCompany.Database.AccountSelectAll(False)
        ' The cash account is used only when no DefaultReceiptAccount setting exists under "Genral".
        ' Reads and writes of this setting must use the same section name.
        txtReceiptAccount.SelectedValue = GetSetting(Application.ProductName, "Genral", "DefaultReceiptAccount", AccountsEnum.Cash)

    End Sub

    Private Sub GbButton1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtCustomer_DataRowSelected(r As System.Data.DataRowView) Handles txtCustomer.DataRowSelected

    End Sub

    Private Sub txtCustomer_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCustomer.TextChanged

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the customer picker. With no row picked nothing changes, so the grid
    ''' and labels keep the last look-up.
    ''' </summary>
    Private Sub txtCustomer_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCustomer.Validating
        If Not IsNothing(txtCustomer.SelectedItem) Then

            'Customer
            Dim r As DataRowView = txtCustomer.SelectedItem

            ' The grid is refilled with the lines the database returns for this customer,
            ' replacing any invoice look-up.
            dgItems.DataSource = MyCompany.Database.VoucherItemByCustomer(r("pkid"))

            ' The balance runs from the system opening-balance date up to the company's current
            ' date.
            Dim oamt As Decimal = MyCompany.Database.VoucherPostingAccBalByAccID(Common.SysOpBalDate, MyCompany.Company.CurrentDate, r("pkid"))
            lblBalance.Text = "Balance : " + GetBalanceWithCur(oamt)
            lblCustomer.Text = r("title")
            ' The Tag keeps the account id that the receipt and the account-book links read.
            lblCustomer.Tag = r("pkid")

        End If

    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Columns are built once here, before any data source is set; DataPropertyName ties each
        ' one to a field of the look-up queries.
        dgItem_RenderColumns()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub dgItem_RenderColumns()
        SuspendLayout()
        With dgItems
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "VCNumber", .DataPropertyName = "VCNumber", .HeaderText = "Invoice #", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "LineSr", .DataPropertyName = "LineSr", .HeaderText = "SR", .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "VcDate", .DataPropertyName = "VcDate", .HeaderText = "Inv Date", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "DeliveryDate", .DataPropertyName = "DeliveryDate", .HeaderText = "Del Date", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "ItemName", .DataPropertyName = "ItemName", .HeaderText = "Item", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells})
            Dim col As New DataGridViewTextBoxColumn With {.Name = "OQnt", .DataPropertyName = "OQnt", .HeaderText = "Qnt", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells}
            .Columns.Add(col)
            col.Dispose()
            col = New DataGridViewTextBoxColumn With {.Name = "isCompleted", .DataPropertyName = "isCompleted", .HeaderText = "Status", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
            .Columns.Add(col)
            col.Dispose()
            col = New DataGridViewTextBoxColumn With {.Name = "isDelivered", .DataPropertyName = "isDelivered", .HeaderText = "Delivery", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
            .Columns.Add(col)
            col.Dispose()
            col = New DataGridViewTextBoxColumn With {.Name = "FinalLocation", .DataPropertyName = "FinalLocation", .HeaderText = "Final Location", .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells}
            .Columns.Add(col)
            col.Dispose()
            ' Switching off auto-generation keeps the grid to these nine columns when a table with
            ' more fields, such as CurrentProcess or A_Accid, is bound later.
            .AutoGenerateColumns = False

        End With

        ResumeLayout()

    End Sub


    ''' <summary>
    ''' Turns the raw status numbers into text at display time only. The bound values stay numeric,
    ''' which GbButton2 relies on when it compares them to the enums.
    ''' </summary>
    Private Sub dgItems_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgItems.CellFormatting
        Dim r As Object = dgItems.Rows(e.RowIndex).DataBoundItem
        Dim colname As String = dgItems.Columns(e.ColumnIndex).Name

        If colname = "isCompleted" Then
            If Not IsNothing(r) Then

                ' With isCompleted 1, CurrentProcess 'Sewing' and CurrentWorker 'W2', the cell
                ' reads 'Under Sewing - W2'; any other value reads Completed.
                If e.Value = 1 Then
                    e.Value = "Under " & r("CurrentProcess") & " - " & r("CurrentWorker")
                Else
                    e.Value = "Completed"
                End If

            End If
        ElseIf colname = "isDelivered" Then
            ' Here 1 means not delivered. The other branch needs the bound row for its
            ' DeliveredDate, so without a row the raw value stays.
            If e.Value = 1 Then
                e.Value = "Not delivered "
            Else
                If Not IsNothing(r) Then
                    e.Value = " Delivered  on " & r("DeliveredDate")
                End If
            End If

        End If

    End Sub

    Private Sub GbTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GbTextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Looks up the lines of the typed invoice number, and the first row returned names the
    ''' customer and account. With no rows the grid is emptied, but lblCustomer keeps the previous
    ''' customer.
    ''' </summary>
    Private Sub GbTextBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GbTextBox1.Validating

        dgItems.DataSource = MyCompany.Database.VoucherItemByInvNumber(GbTextBox1.Text)
        If dgItems.Rows.Count > 0 Then
            Dim r As Object = dgItems.Rows(0).DataBoundItem
            ' A_Accid is the invoice's customer account, so the balance and Tag match what the
            ' customer picker would set.
            Dim oamt As Decimal = MyCompany.Database.VoucherPostingAccBalByAccID(Common.SysOpBalDate, MyCompany.Company.CurrentDate, r("A_Accid"))
            lblBalance.Text = "Balance : " + GetBalanceWithCur(oamt)
            lblCustomer.Text = r("Customer")
            lblCustomer.Tag = r("A_Accid")

        End If


    End Sub

    Private Sub frmDelRecp_LocationChanged(sender As Object, e As System.EventArgs) Handles MyBase.LocationChanged

    End Sub

    ''' <summary>
    ''' Walks every row in the grid, not only selected ones, and marks each finished, undelivered
    ''' line as delivered. Every other row raises its own message box, so a long list can mean many
    ''' prompts.
    ''' </summary>
    Private Sub GbButton2_Click(sender As System.Object, e As System.EventArgs) Handles GbButton2.Click

        ' Answering No leaves everything as it is.
        If MsgBox("Are you sure to change delivery status?", MsgBoxStyle.YesNo, "") = DialogResult.No Then Exit Sub

        Dim msg As String = ""

        For Each item As DataGridViewRow In dgItems.Rows

            ' Finished and Deliverd are tested here. The formatting handler shows Under process
            ' and Not deliverd for the other values.
            If item.DataBoundItem("isCompleted") = ProcessStatusEnum.Finished Then


                If item.DataBoundItem("isDelivered") = DeliveryStatusEnum.Deliverd Then
                    Dim xmsg As New XElement("c")
                    xmsg.Add("Inv {0} Sr {1} Item '{2}' is already delivered.")
                    ' The template text goes into an element and comes back as its value in msg.
                    ' Its three placeholders then take the invoice number, line serial and item
                    ' name.
                    msg = xmsg

                    MsgBox(String.Format(msg,
                                         item.DataBoundItem("VcNumber"),
                                         item.DataBoundItem("LineSr"),
                                         item.DataBoundItem("ItemName")), MsgBoxStyle.OkOnly, "")

                Else
                    ' The database is updated first, with the company's current date rather than
                    ' the machine clock; the bound row is then changed to match.
                    MyCompany.Database.VoucherItemMarkAsDelivered(item.DataBoundItem("VoucherLineID"), MyCompany.Company.CurrentDate)
                    ' The row shows what was stored, as a new look-up would read it.
                    item.DataBoundItem("isDelivered") = DeliveryStatusEnum.Deliverd
                    ' The date is stored in the SQLite text form, so the Delivered on cell reads
                    ' like freshly loaded data.
                    item.DataBoundItem("DeliveredDate") = gbData.gbDatabase.SqliteDateFormat(MyCompany.Company.CurrentDate)
                End If
            Else
                Dim xmsg As New XElement("c")
                xmsg.Add("Inv {0} Sr {1} Item '{2}' is not completed, can't delivered.")
                msg = xmsg

                MsgBox(String.Format(msg, _
                                     item.DataBoundItem("VcNumber"), _
                                     item.DataBoundItem("LineSr"), _
                                     item.DataBoundItem("ItemName")), MsgBoxStyle.OkOnly, "")

            End If

        Next

    End Sub

    ''' <summary>
    ''' Checks run in order: an existing receipt, then customer, account and a non-zero amount. The
    ''' first failure shows its message and nothing is saved.
    ''' </summary>
    Private Sub cmdReceiptNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReceiptNow.Click
        If Not IsNothing(Recp) Then MsgBox("Receipt Already created! to edit receipt, open customer's account.", MsgBoxStyle.OkOnly, "") : Exit Sub

        If IsNothing(lblCustomer.Tag) Then MsgBox("Select customer or enter invoice number!", MsgBoxStyle.Critical, "") : Exit Sub
        If IsNothing(txtReceiptAccount.SelectedItem) Then MsgBox("Select receipt account!", MsgBoxStyle.Critical, "") : Exit Sub
        If txtReceiptAmount.Value = 0 Then MsgBox("Enter receipt amount!", MsgBoxStyle.Critical, "") : Exit Sub

        MakeReceipt()

        MsgBox("Receipt created.", MsgBoxStyle.OkOnly, "")

    End Sub

    ''' <summary>
    ''' Builds a two-line receipt voucher: the customer is credited and the chosen receipt account
    ''' is debited by the same amount, each posting naming the other as RefAccID. With an amount of
    ''' 500, p2 posts Cr 500 to the customer and p1 posts Dr 500 to the receipt account, so the
    ''' voucher balances.
    ''' </summary>
    Private Sub MakeReceipt()
        ' Recp is set before the save, so from here on the form treats the receipt as made.
        Recp = New Voucher
        Recp.VcType = VoucherEnum.Receipt
        Recp.VcDate = MyCompany.Company.CurrentDate
        Recp.UserId = MyCompany.User.id
        Recp.FyID = MyCompany.Company.ActiveFyID
        ' The voucher number is taken from the master setup's next id and is marked as used only
        ' after the voucher is stored.
        Recp.VCNumber = MyCompany.MasterSetup.GetUid(Common.MasterUIDEnum.Voucher, MyCompany.Database)
        Recp.remark = txtRemark.Text
        ' The customer is the other party, as frmReceipt keeps it, so the receipt and the registers
        ' name them.
        Recp.A_AccID = CInt(lblCustomer.Tag)

        Dim p2 As New VoucherPosting
        p2.AccId = lblCustomer.Tag
        p2.VcDate = Recp.VcDate
        p2.RefAccID = txtReceiptAccount.SelectedValue
        p2.Cr = txtReceiptAmount.Value
        p2.sr = 1
        p2.VcType = Recp.VcType
        p2.FyID = MyCompany.ActiveFY.id
        p2.PostType = Common.PostEnum.other
        Recp.SundryPostings.Add(p2)

        Dim p1 As New VoucherPosting
        p1.AccId = txtReceiptAccount.SelectedValue
        p1.VcDate = Recp.VcDate
        p1.RefAccID = lblCustomer.Tag
        p1.dr = txtReceiptAmount.Value
        p1.sr = 2
        p1.VcType = Recp.VcType
        p1.FyID = MyCompany.ActiveFY.id
        p1.PostType = Common.PostEnum.other
        Recp.SundryPostings.Add(p1)

        ' gtotal is read after both postings are in SundryPostings, so it reflects them.
        Recp.gtotal = Recp.SundryPostingsDebitCount

        ' The voucher must be saved before the postings, so that its PkID exists to link them
        ' through VcId.
        Recp.SendToDB(MyCompany.Database)
        ' The number is used up, as frmReceipt does on its saves.
        MyCompany.MasterSetup.Item(Common.MasterUIDEnum.Voucher).UpdatePrvKey(MyCompany.Database)

        ' Postings are saved in serial order, credit first, each carrying the new voucher id.
        p2.VcId = Recp.PkID
        p2.SendToDB(MyCompany.Database)

        p1.VcId = Recp.PkID
        p1.SendToDB(MyCompany.Database)

    End Sub

    ''' <summary>
    ''' Prints the receipt made on this form; without one the click does nothing.
    ''' </summary>
    Private Sub GbButton3_Click(sender As System.Object, e As System.EventArgs) Handles GbButton3.Click
        If IsNothing(Recp) Then Exit Sub


        Dim report As New Stimulsoft.Report.StiReport
        MyCompany.PrintSetup = MyCompany.Database.PrintSetupSelect
        report.GlobalizationManager.Culture = Threading.Thread.CurrentThread.CurrentCulture

        Dim dsData As New DataSet
        Dim dtHead As New DataTable
        dsData.Tables.Add(MyCompany.Database.Voucher_SelectHederByID(Recp.PkID))

        ' Tables are renamed dsVoucher and dsPostings before RegData, which registers them under
        ' those names.
        dsData.Tables(0).TableName = "dsVoucher"
        dsData.Tables.Add(MyCompany.Database.VoucherPostingSelVcIdID_n_PostType(Recp.PkID, Common.PostEnum.other))
        dsData.Tables(1).TableName = "dsPostings"

        report.Load("Default\Reports\REC001.mrt")
        ' The report is compiled before the variables below are assigned to it.
        report.Compile()

        report("companyname") = MyCompany.Company.Title
        report("companyaddress") = MyCompany.Company.Address
        report("companycontact") = MyCompany.Company.Contact
        report("companywebsite") = MyCompany.Company.Website
        report("companyemail") = MyCompany.Company.Email
        report("companytaxregnum") = MyCompany.Company.taxRegNum
        report("companylogo") = GetImageFromPath(MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO96X96.JPG"))

        report("curSymbol") = MyCompany.Company.currencySymbol
        report("curFormalName") = MyCompany.Company.currencyFormalName + "/" + MyCompany.Company.currencyFormalName
        report("curDecPortion") = MyCompany.Company.currencyDecimalPortion + "/" + MyCompany.Company.currencyDecimalPortion
        ' A logo file named in the print setup, when it exists, replaces the workspace logo set
        ' above, since the later assignment wins.
        If IO.File.Exists(MyCompany.PrintSetup.LogoPath) Then report("companylogo") = Image.FromFile(MyCompany.PrintSetup.LogoPath)

        report.RegData(dsData)


        ' Show(True) opens the preview as a dialog, so the data set is disposed only after the
        ' preview closes.
        report.Show(True)


        dtHead.Dispose()
        dsData.Dispose()

    End Sub

    ''' <summary>
    ''' Like the balance label, this opens the customer's account book once a customer is set.
    ''' </summary>
    Private Sub lblCustomer_Click(sender As System.Object, e As System.EventArgs) Handles lblCustomer.Click
        If Not IsNothing(lblCustomer.Tag) Then frmAccountBook.OpenAccountByID(lblCustomer.Tag, Nothing)
    End Sub

    Private Sub frmDelRecp_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

    End Sub
End Class
