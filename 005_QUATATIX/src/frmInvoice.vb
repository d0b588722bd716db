' Runs one sales invoice as an MDI child or modal form: it creates, edits, deletes and prints a
' Voucher held in VC. After construction, the caller must use Add or Edit, which fill VC and set
' cLinker. Binding sources over VC and its item and posting lists feed the grids and text boxes.
' Adding, editing, copying or removing an item goes through PostData and VC.InvoiceCalcs, then
' refreshes the summary cells. Save writes the voucher and then its items and postings in one
' transaction, notifies the opener through cLinker, and runs the configured after-save task.
Imports QUATATIX.bradeRix.Common.Common
Imports QUATATIX.bradeRix.Table
Imports QUATATIX.gbControls
Imports QUATATIX.bradeRix
Imports System.IO


Partial Public Class frmInvoice
  ''' <summary>
  ''' Its template gets five named fields in SetupSMS at form load; AfterSaveTask looks those fields
  ''' up by the same names, so a renamed field here breaks the lookup there.
  ''' </summary>
  Private SMS As New Message
  ''' <summary>
  ''' Key under which this form's InvoiceConfiguration is loaded and saved in the workspace Forms
  ''' folder.
  ''' </summary>
  Public Const UID = "11200"
  Public MyConfig As InvoiceConfiguration

  ''' <summary>
  ''' Raises PropertyChanged, which refreshes the total boxes, and SendToDBCompleted, which updates
  ''' the number counter and the log.
  ''' </summary>
  Private WithEvents VC As Voucher
  Private BSItems As BindingSource
  Private BSInv As BindingSource
  Private BSTax As BindingSource
  Private BSSales As BindingSource
  Private BSSundries As BindingSource
  ''' <summary>
  ''' Set by Add or Edit; save, delete and FormClosing all call NotifyLinker on it, so the form must
  ''' be opened through one of those two methods.
  ''' </summary>
  Private WithEvents cLinker As ChildLinker
  ''' <summary>
  ''' Parent link for customer forms opened from here; their notifications arrive in
  ''' pPLinker_ChildNotifying.
  ''' </summary>
  Private WithEvents pPLinker As New gbLinker(Me)

  Private CustInfoNotify As gbControls.gbNotifyControl
  Private CustomerInfoPopup As CustInfo
  ''' <summary>
  ''' Taken from the first sales posting during save and used as RefAccID on the debit, tax and
  ''' sundry postings. With no sales postings it keeps its earlier value, starting at 0.
  ''' </summary>
  Private DefaultSalesACCID As Int32

  Private WithEvents rpt As New Stimulsoft.Report.StiReport
  ''' <summary>
  ''' Set while PrintReport runs, so a second print request made during printing returns at once.
  ''' </summary>
  Private isPrinting As Boolean = False

#Region "Constructor"
  ''' <summary>
  ''' MyConfig is loaded first because BindControls reads its customer filter settings.
  ''' </summary>
  Public Sub New()
    GetFormConfig()
    InitializeComponent()
    Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    Me.SuspendLayout()
    ' Places the pointer at the form's horizontal centre, 10 pixels above its top, in screen
    ' coordinates. For example, a width of 801 gives 400.5, and CType rounds that to even, giving
    ' 400.
    Cursor.Position = Me.PointToScreen(New Point(CType(Me.Width / 2, Int32), -10))
    ' Columns are created before BindControls assigns the grids' data sources.
    dgvInvoiceItemsColumns.CreateColumns(dgItems, MyCompany.Company.currencySymbol)
    dgvInvoiceTaxColumns.CreateColumns(dgTax)
    dgvInvoiceSalesColumns.CreateColumns(dgSales)
    dgvJobRegisterColumns.CreateColumns2(dgJobStatus)
    lnkAddNewCustomer.TabStop = False
    lnkEditCustomer.TabStop = False
    ' Creates VC, so VC exists before Add or Edit fill it.
    BindControls()
    Me.ResumeLayout(False)
    Me.Refresh()

  End Sub

  ''' <summary>
  ''' Called once from the form's Load handler; the five names must match those used in
  ''' AfterSaveTask.
  ''' </summary>
  Private Sub SetupSMS()
    With SMS.Template
      .Template = MyConfig.SMSTemplate

      Dim fAc As New DataField
      fAc.Name = "Account"
      .Fields.Add(fAc)

      Dim fVc As New DataField
      fVc.Name = "VcNumber"
      .Fields.Add(fVc)

      Dim fAm As New DataField
      fAm.Name = "Amount"
      .Fields.Add(fAm)

      Dim fBal As New DataField
      fBal.Name = "Balance"
      .Fields.Add(fBal)

      Dim fComp As New DataField
      fComp.Name = "Company"
      .Fields.Add(fComp)

    End With
  End Sub

  ''' <summary>
  ''' Builds a log entry from VC's current PkID and number; the ByRef parameter is only read.
  ''' </summary>
  Private Function MyLog(ByRef Task As gbLogItem.ActionENum) As gbLogItem
     Return New gbLogItem With { _
      .Task = Task,
      .Form = Me.Name,
      .MasterID = VC.PkID,
      .MasterText = "Invoice:" & VC.VCNumber,
      .TimeStamp = Now,
      .User = MyCompany.User.id}
  End Function

  ''' <summary>
  ''' When no saved configuration exists for UID, a default one is created and saved at once, so
  ''' later opens load it from the file.
  ''' </summary>
  Private Sub GetFormConfig()
    MyConfig = CType(gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(InvoiceConfiguration)), InvoiceConfiguration)
    If IsNothing(MyConfig) Then
      MyConfig = New InvoiceConfiguration
      gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
    End If
  End Sub

  ''' <summary>
  ''' Wires every control to the single VC instance created here; Edit later loads into this same
  ''' object, so the bindings stay valid.
  ''' </summary>
  Private Sub BindControls()
    manager.SetDateFormat(New gbControls.gbDateTimePicker() {txtDate, txtDelDate, txtTrialDate})

    VC = New Voucher
    ' Gives the receipt posting its paired posting, which save later writes or deletes.
    VC.B_Posting.RelativePosting = New VoucherPosting

    ' Invoice dates are limited to the active financial year, while delivery and trial dates have
    ' only a lower limit.
    txtDate.MinDate = MyCompany.ActiveFY.FyStartDate
    txtDate.MaxDate = MyCompany.ActiveFY.FyEndDate

    txtDelDate.MinDate = MyCompany.ActiveFY.FyStartDate

    txtTrialDate.MinDate = MyCompany.ActiveFY.FyStartDate
    ' An empty data member binds to the voucher object itself, for the header fields.
    BSInv = New BindingSource(VC, "")
    BSItems = New BindingSource(VC, "ItemLines")
    BSTax = New BindingSource(VC, "TaxPostings")
    BSSales = New BindingSource(VC, "SalesPostings")
    BSSundries = New BindingSource(VC, "SundryPostings")

    dgItems.DataSource = BSItems

    dgTax.DataSource = BSTax
    dgSales.DataSource = BSSales

    ' The combo shows each pair's Value and stores its Key in the bound voucher property.
    txtPreority.DisplayMember = "Value"
    txtPreority.ValueMember = "Key"
    txtPreority.DataSource = EnumHelper.ToList(GetType(QUATATIX.bradeRix.Common.Common.priorityEnum), False)
    txtPreority.DataBindings.Add("SelectedValue", BSInv, "priority")

    txtCancelled.DisplayMember = "Value"
    txtCancelled.ValueMember = "Key"
    txtCancelled.DataSource = EnumHelper.ToList(GetType(QUATATIX.bradeRix.Common.Common.VoucherStatusEnum), False)
    txtCancelled.DataBindings.Add("SelectedValue", BSInv, "isCancelled")

    ' Default delivery date is the company's current date plus the configured number of days; for
    ' example, 7 days from the 10th gives the 17th. These are set before their bindings are added,
    ' so the pickers show them at once.
    VC.DeliveryDate = DateAdd(DateInterval.Day, MyCompany.SysConfig(SysConfigEnum.DefaultDeliveryDate).IntVal, MyCompany.Company.CurrentDate)
    VC.TrialDate = DateAdd(DateInterval.Day, MyCompany.SysConfig(SysConfigEnum.DefaultTrialDate).IntVal, MyCompany.Company.CurrentDate)

    ' OnPropertyChanged writes to VC on each change; bindings added without a mode write only when
    ' the control validates.
    txtInvNum.DataBindings.Add("Text", BSInv, "VCNumber", False, DataSourceUpdateMode.OnPropertyChanged)
    txtCustomer.DataBindings.Add("Value", BSInv, "A_AccID", True, DataSourceUpdateMode.OnPropertyChanged)

    txtSubTotal.DataBindings.Add("Value", BSInv, "subTotal")
    txtTaxAmount.DataBindings.Add("Value", BSInv, "TaxAmount")
    txtRoundedOff.DataBindings.Add("Value", BSInv, "roundedOff")
    txtGtotal.DataBindings.Add("Value", BSInv, "gtotal")

    txtDate.DataBindings.Add("Value", BSInv, "VcDate", True, DataSourceUpdateMode.OnPropertyChanged)
    txtAddress.DataBindings.Add("Text", BSInv, "Address")

    txtMobile.DataBindings.Add("Text", BSInv, "mobile")
    txtDelDate.DataBindings.Add("Value", BSInv, "DeliveryDate", True, DataSourceUpdateMode.OnPropertyChanged)
    txtTrialDate.DataBindings.Add("Value", BSInv, "TrialDate", True, DataSourceUpdateMode.OnPropertyChanged)
    txtRemark.DataBindings.Add("Text", BSInv, "remark")

    txtReceiptAccount.DisplayMember = "title"
    txtReceiptAccount.ValueMember = "pkid"
    txtReceiptAccount.DataSource = MyCompany.Database.AccountSelectAll(False)

    ' Must come before the filter settings below because CustomerBind clears and rebuilds the
    ' search columns.
    CustomerBind()

    txtCustomer.FilterColumn(MyConfig.CustomerFilterColumn)
    txtCustomer.Columns.ActiveSearchColumn.SearchMethod = MyConfig.CustomerFilterMethod
  End Sub

  ''' <summary>
  ''' Rebuilds the customer lookup and reloads its rows. It runs at start-up and again whenever a
  ''' child customer form reports an update.
  ''' </summary>
  Private Sub CustomerBind()
    txtCustomer.Columns.Clear()
    txtCustomer.Columns.Add("title", "Name", True, True, 0, gbDgvComboColumn.SearchMethodEmum.BeginWith)
    txtCustomer.Columns.Add("email", "Email", True, True, 1, gbDgvComboColumn.SearchMethodEmum.BeginWith)
    txtCustomer.Columns.Add("mobile", "Mobile", True, True, 2, gbDgvComboColumn.SearchMethodEmum.BeginWith)
    ' Account code needs an exact match; the other visible columns match from the start of the
    ' text.
    txtCustomer.Columns.Add("code", "Acc Code", True, True, 3, gbDgvComboColumn.SearchMethodEmum.Exact)
    txtCustomer.Columns.Add("company", "Company", True, True, 4, gbDgvComboColumn.SearchMethodEmum.BeginWith)
    ' Hidden columns stay in the lookup, because DataRowSelected reads PkID, address and mobile
    ' from the selected row.
    txtCustomer.Columns.Add("PkID", "id", False, False, 5, gbDgvComboColumn.SearchMethodEmum.BeginWith)
    txtCustomer.Columns.Add("address", "Title", False, False, 6, gbDgvComboColumn.SearchMethodEmum.BeginWith)
    txtCustomer.Columns.Add("contact", "Title", False, False, 7, gbDgvComboColumn.SearchMethodEmum.BeginWith)
    txtCustomer.Columns.Add("imageid", "imageid", False, False, 7, gbDgvComboColumn.SearchMethodEmum.BeginWith)
    txtCustomer.DisplayMember = "title"
    txtCustomer.ValueMember = "PkID"
    txtCustomer.DataSource = MyCompany.Database.CustomersSelect()
    txtCustomer.Records.Columns("title").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
  End Sub

  ''' <summary>
  ''' Starts a new invoice: it stamps the user, year, type, next invoice number and current date on
  ''' VC. The counter behind GetUid is advanced only when the insert completes, in
  ''' VC_SendToDBCompleted.
  ''' </summary>
  Public Sub Add(ByRef L As ChildLinker)
    cLinker = L
    VC.UserId = MyCompany.User.id
    VC.FyID = MyCompany.Company.ActiveFyID
    VC.VcType = VoucherEnum.Invoice
    VC.VCNumber = MyCompany.MasterSetup.GetUid(MasterUIDEnum.Invoice, MyCompany.Database)
    VC.VcDate = MyCompany.Company.CurrentDate
    txtDate.MinDate = MyCompany.ActiveFY.FyStartDate
    txtDate.MaxDate = MyCompany.ActiveFY.FyEndDate

    txtDelDate.MinDate = MyCompany.ActiveFY.FyStartDate

    txtTrialDate.MinDate = MyCompany.ActiveFY.FyStartDate
    Me.MdiParent = My.Forms.frmMain
    Me.Show()
  End Sub

  ''' <summary>
  ''' Loads the saved voucher into VC in order: header first, then the debit posting, the credit
  ''' receipt posting, the items, and the tax, sales and sundry postings. It then fills the summary
  ''' cells. ShowModal blocks the caller and disables delete.
  ''' </summary>
  Public Sub Edit(ByRef C As ChildLinker, Optional ShowModal As Boolean = False)
    cLinker = C
    VC.PkID = C.ContentID
    VC.Load(MyCompany.Database)

    VC.A_Posting.PostType = PostEnum.Debit
    VC.A_Posting.VcId = VC.PkID
    VC.A_Posting.Load(MyCompany.Database)

    VC.B_Posting.PostType = PostEnum.Credit
    VC.B_Posting.VcId = VC.PkID
    VC.B_Posting.Load(MyCompany.Database, True)

    ' A voucher without a receipt account selects value 0.
    txtReceiptAccount.SelectedValue = If(Not IsNothing(VC.B_AccID), VC.B_AccID, 0)
    ' Save stores the receipt amount in B_Posting.dr, so it is read back from there.
    txtReceiptAmount.Value = VC.B_Posting.dr

    VoucherItemBL.Load(VC.PkID, MyCompany.Database, BSItems)
    ' Commits any pending edit on the current item row after loading.
    BSItems.EndEdit()

    VoucherPostingBL.Load(VC.PkID, PostEnum.Tax, MyCompany.Database, BSTax)
    VoucherPostingBL.Load(VC.PkID, PostEnum.Sales, MyCompany.Database, BSSales)
    VoucherPostingBL.Load(VC.PkID, PostEnum.Sundry, MyCompany.Database, BSSundries)

    Me.Text = "Invoice : " & VC.VCNumber
    ' Summary cells: column 8 of the items grid and column 1 of the tax grid. The sales grid also
    ' shows SubTotal, not a sum of its own rows.
    dgItems.SummaryCellSetValue(0, 8, VC.SubTotal, True)
    dgTax.SummaryCellSetValue(0, 1, VC.TaxAmount, True)
    dgSales.SummaryCellSetValue(0, 1, VC.SubTotal, True)
    If ShowModal Then
      cmdDelete.Enabled = False
      ShowDialog()
    Else
      Me.MdiParent = My.Forms.frmMain
      Me.Show()
    End If
  End Sub
#End Region

#Region "Customer"
  ''' <summary>
  ''' txtAddress.Tag holds the PkID of the last customer filled in, so picking the same customer
  ''' again keeps any edited address or mobile. For example, an empty Tag converts to 0, so customer
  ''' 12 fills; choosing 12 again skips; choosing 15 fills.
  ''' </summary>
  Private Sub txtSearchCustomer_DataRowSelected(ByVal r As System.Data.DataRowView) Handles txtCustomer.DataRowSelected
    If CInt(txtAddress.Tag) = 0 Or CInt(txtAddress.Tag) <> r.Item("PkID") Then
      txtAddress.Tag = r.Item("PkID")
      ' A DBNull address or mobile leaves the box's current text unchanged.
      If Not IsDBNull(r.Item("address")) Then
        txtAddress.Text = r.Item("address")
      End If
      If Not IsDBNull(r.Item("mobile")) Then
        txtMobile.Text = r.Item("mobile")
      End If
      ' Their bindings write on leaving the box, so the filled-in values are written at once.
      txtAddress.DataBindings(0).WriteValue()
      txtMobile.DataBindings(0).WriteValue()
      ' Shows the balance popup for Debtors, CashinHand and BankAccounts rows every time. Customer
      ' rows get it only when the configuration enables the popup. The balance runs from
      ' SysOpBalDate to the invoice date.
      If (MyConfig.CustInfoPopup = gbLocalConfiguration.YesNoEnum.Yes AndAlso r.Item("acctype") = AccTypesEnum.Customer) Or r.Item("acctype") = AccTypesEnum.Debtors Or r.Item("acctype") = AccTypesEnum.CashinHand Or r.Item("acctype") = AccTypesEnum.BankAccounts Then
        Dim balance As Decimal = MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, VC.VcDate, CInt(txtCustomer.Value))
        ' One popup is created per form and reused on later selections.
        If Not IsNothing(CustomerInfoPopup) Then
          CustomerInfoPopup.UpdateInfo(r, balance)
          CustInfoNotify.Show()
        Else
          CustomerInfoPopup = New gbControls.CustInfo(r, balance)
          CustInfoNotify = New gbControls.gbNotifyControl(CustomerInfoPopup, Me)
          CustInfoNotify.TimeOut = MyConfig.CustInfoPopupTimeOut
          CustInfoNotify.Show()
        End If
      End If
      ' Only a new invoice puts the customer's name in the title.
      If VC.Stat = RowState.NewRow Then
        Text = "New Invoice : " & txtCustomer.Text
      End If
    End If
  End Sub

  ''' <summary>
  ''' Sets each process line's quantity to the item's OQnt and its wages to quantity times rate. For
  ''' example, OQnt 3 and rate 150 give wages of 450. Convert.ToInt32 rounds halves to even, so 2.5
  ''' becomes 2.
  ''' </summary>
  Private Sub EditProcess(ByRef I As VoucherItem)
    For Each x In I.ProcessCol
      x.Qty = Convert.ToInt32(I.OQnt)
      x.wages = x.Qty * x.Rate
    Next
  End Sub
#End Region

#Region "Items"

  ''' <summary>
  ''' Edits the current item in place through frmItemSelect; the totals are recomputed only when the
  ''' picker returns Add. Any other result sends Tab to move focus on.
  ''' </summary>
  Private Sub dgItemEdit()
    If IsNothing(BSItems.Current) Then
      Return
    End If

    Dim I As VoucherItem = BSItems.Current
    I.CustInfo = txtCustomer.SelectedItem
    I.CustId = CInt(txtCustomer.Value)
    If frmItemSelect.SelectItem(I, MyConfig) = MasterStatus.Add Then
      EditProcess(I)
      PostData(I)
      VC.InvoiceCalcs()
      dgItems.SummaryCellSetValue(0, 8, VC.SubTotal, True)
      dgTax.SummaryCellSetValue(0, 1, VC.TaxAmount, True)
      dgSales.SummaryCellSetValue(0, 1, VC.SubTotal, True)
      Me.Focus()
    Else
      SendKeys.Send("{TAB}")
      Me.Focus()
    End If
  End Sub

  Private Sub dgItems_GridDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgItems.GridDoubleClick
    dgItemEdit()
  End Sub

  Private Sub dgItems_KeyDown(sender As Object, e As KeyEventArgs) Handles dgItems.KeyDown
    If e.KeyCode = Keys.Enter Then
      dgItemEdit()
    End If
  End Sub
  Private Sub dgItems_KeyPress(sender As Object, e As KeyPressEventArgs)
  End Sub

  ''' <summary>
  ''' Renumbers LineSr from 1 in list order, so numbers stay consecutive after an add, copy or
  ''' removal; for example, removing the second of three lines leaves 1 and 2.
  ''' </summary>
  Private Sub ReGenLineSr()
    Dim sr = 0
    For Each I In VC.ItemLines
      I.LineSr = (sr + 1)
      sr += 1
    Next
  End Sub

  ''' <summary>
  ''' Adds a new item line. A customer is required, and a DBNull customer value is stored as id 0.
  ''' After the line is added, the grid scrolls to the last row, then totals and line numbers are
  ''' recomputed.
  ''' </summary>
  Private Sub GbButton1_Click_1(sender As Object, e As EventArgs) Handles GbButton1.Click
    If IsNothing(VC.A_AccID) Then
      manager.MsgBox("Select customer!", MsgBoxStyle.Critical, "")
      txtCustomer.Focus()
      Exit Sub
    End If

    Dim I As New VoucherItem
    I.CustInfo = txtCustomer.SelectedItem
    I.CustId = If(IsDBNull(txtCustomer.Value), 0, txtCustomer.Value)

    If frmItemSelect.SelectItem(I, MyConfig) = MasterStatus.Add Then
      ' Fills the item's process lines before it is marked new and added to the list.
      VoucherItemProcessBL.Fill(I, MyCompany.Database)
      I.FyId = MyCompany.Company.ActiveFyID
      I.Stat = RowState.NewRow
      BSItems.Add(I)

      PostData(I)
      If dgItems.Grid.Rows.Count > 0 Then
        dgItems.Grid.FirstDisplayedScrollingRowIndex = (dgItems.Grid.Rows.Count() - 1)
      End If
      VC.InvoiceCalcs()
      dgItems.SummaryCellSetValue(0, 8, VC.SubTotal, True)
      dgTax.SummaryCellSetValue(0, 1, VC.TaxAmount, True)
      dgSales.SummaryCellSetValue(0, 1, VC.SubTotal, True)

      ReGenLineSr()
      Me.Focus()
    Else
      Activate()
    End If

  End Sub

#End Region

#Region "Save"
  ''' <summary>
  ''' Runs checks before any database work: the usage limit, the customer, a duplicate invoice
  ''' number that the user may accept, and a receipt account when a receipt amount is given. The
  ''' receipt account is stored as the default even when a later check stops the save.
  ''' </summary>
  Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
    If ReaachMaxUsageLimit() Then
      manager.MsgBox("Sorry you've reached max usage limit allowed in trial version.", MsgBoxStyle.Critical, "")
      Exit Sub
    End If

    ' SaveSetting writes to the per-user VB settings store in the registry; frmInvoice_Load reads
    ' this value back for new invoices.
    SaveSetting(Application.ProductName, "Genral", "DefaultReceiptAccount", txtReceiptAccount.SelectedValue)

    If IsNothing(VC.A_AccID) Then
      manager.MsgBox("Select customer!", MsgBoxStyle.Critical, "")
      txtCustomer.Focus()
      Exit Sub
    End If

    'Check Duplicate
    If MyCompany.Database.VoucherCheackDuplicate(VC) Then
      If manager.MsgBox("Duplicate Invoice Number!" & vbCrLf & "Select Ok to continue with duplicate. Select Cancel to abort saving.", MsgBoxStyle.OkCancel, "") = Windows.Forms.DialogResult.Cancel Then
        Exit Sub
      End If
    End If

    If txtReceiptAmount.Value > 0 And IsNothing(txtReceiptAccount.SelectedValue) Then
      manager.MsgBox("Select receipt account!", MsgBoxStyle.Critical, "")
      txtReceiptAccount.Focus()
      Exit Sub
    End If

    Try

      ' Every write from here to CommitTransaction belongs to one transaction, rolled back on any
      ' failure. Only gbException is reported here.
      MyCompany.Database.BeginTransaction()

      VC.VcType = VoucherEnum.Invoice
      ' An empty selection becomes a null Integer? rather than 0.
      VC.B_AccID = If(IsNothing(txtReceiptAccount.SelectedValue), CType(Nothing, Integer?), CInt(txtReceiptAccount.SelectedValue))
      ' The voucher is written first; every child row below copies VC.PkID.
      VC.SendToDB(MyCompany.Database)

      'save item
      For Each I As VoucherItem In VC.ItemLines
        ' Header values are copied onto every line on each save, so edits to the date, delivery,
        ' trial or priority reach lines saved earlier.
        I.VcType = VC.VcType
        I.VoucherDate = VC.VcDate
        I.DeliveryDate = VC.DeliveryDate
        I.VoucherId = VC.PkID
        I.FyId = VC.FyID
        I.TrialDate = VC.TrialDate
        I.isUrgent = VC.Priority
        I.SendToDB(MyCompany.Database)
      Next

      ' Lines removed in the grid are deleted here. The trash is then cleared so that a second
      ' save does not send them again.
      For Each I As VoucherItem In VC.ItemLines.TrashedItems
        I.Stat = RowState.Delete
        I.SendToDB(MyCompany.Database)
      Next
      VC.ItemLines.TrashedItems.Clear()

      ' Sales postings are numbered from 1, and the first one's account becomes DefaultSalesACCID.
      Dim sr As Int32 = 1
      'Save Sales
      For Each I In VC.SalesPostings
        If sr = 1 Then
          DefaultSalesACCID = I.AccId
        End If
        I.VcId = VC.PkID
        I.VcType = VC.VcType
        I.VcDate = VC.VcDate
        I.FyID = VC.FyID
        I.PostType = PostEnum.Sales
        I.RefAccID = VC.A_AccID
        I.sr = sr
        sr += 1
        I.SendToDB(MyCompany.Database)
      Next

      'Raise Debtors / Cashers Entry
      With VC.A_Posting
        .PostType = PostEnum.Debit
        .FyID = VC.FyID
        .VcType = VC.VcType
        .VcId = VC.PkID
        .VcDate = VC.VcDate
        .VcType = VC.VcType
        .AccId = VC.A_AccID
        .dr = VC.gtotal
        .RefAccID = DefaultSalesACCID
        .SendToDB(MyCompany.Database)
      End With

      ' A receipt writes a pair of postings: the receipt account carries the amount in dr, and its
      ' child posting credits the customer with the same amount in Cr. For example, a grand total
      ' of 1200 and a receipt of 500 post dr 1200 and Cr 500 to the customer and dr 500 to the
      ' receipt account.
      If txtReceiptAmount.Value > 0 Then
        With VC.B_Posting
          .PostType = PostEnum.Credit
          .FyID = VC.FyID
          .VcType = VC.VcType
          .VcId = VC.PkID
          .VcDate = VC.VcDate
          .VcType = VC.VcType
          .AccId = VC.B_AccID
          .dr = txtReceiptAmount.Value
          .RefAccID = VC.A_AccID
          ' Marked as the parent of the pair, as Edit's load looks it up.
          .isChild = YesNoEnum.No
          .SendToDB(MyCompany.Database)
        End With
        With VC.B_Posting.RelativePosting
          .PostType = PostEnum.Credit
          .FyID = VC.FyID
          .VcType = VC.VcType
          .VcId = VC.PkID
          .VcDate = VC.VcDate
          .VcType = VC.VcType
          .AccId = VC.A_AccID
          .Cr = txtReceiptAmount.Value
          .RefAccID = VC.B_AccID
          .isChild = YesNoEnum.Yes
          .SendToDB(MyCompany.Database)
        End With
      Else
        ' With no receipt, both halves of the pair are sent as deletions, which removes a receipt
        ' saved earlier when the amount is set to 0.
        VC.B_Posting.RelativePosting.Stat = RowState.Delete
        VC.B_Posting.RelativePosting.SendToDB(MyCompany.Database)

        VC.B_Posting.Stat = RowState.Delete
        VC.B_Posting.SendToDB(MyCompany.Database)
      End If

      For Each SLP As VoucherPosting In VC.SalesPostings.TrashedItems
        SLP.Stat = RowState.Delete
        SLP.SendToDB(MyCompany.Database)
      Next

      VC.SalesPostings.TrashedItems.Clear()

      ' Tax postings are numbered again from 1 and take the first sales account as their
      ' reference.
      sr = 1
      'save tax
      For Each I In VC.TaxPostings
        I.VcId = VC.PkID
        I.VcType = VC.VcType
        I.VcDate = VC.VcDate
        I.FyID = VC.FyID
        I.sr = sr
        I.RefAccID = DefaultSalesACCID
        I.PostType = PostEnum.Tax
        sr += 1
        I.SendToDB(MyCompany.Database)
      Next

      For Each P As VoucherPosting In VC.TaxPostings.TrashedItems
        P.Stat = RowState.Delete
        P.SendToDB(MyCompany.Database)
      Next
      VC.TaxPostings.TrashedItems.Clear()

      sr = 0
      'save To sundries
      For Each I In VC.SundryPostings
        I.VcId = VC.PkID
        I.VcType = VC.VcType
        I.VcDate = VC.VcDate
        I.FyID = VC.FyID
        I.RefAccID = DefaultSalesACCID
        I.PostType = PostEnum.Sundry
        I.SendToDB(MyCompany.Database)
      Next

      MyCompany.Database.CommitTransaction()


      ' Tells the opener to refresh its grid after the commit.
      cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
      AfterSaveTask()

    Catch ex As gbException
      MyCompany.Database.RollbackTransaction()
      manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
    Catch
      MyCompany.Database.RollbackTransaction()
      Throw
    End Try
  End Sub


#End Region

  ''' <summary>
  ''' Sends the SMS when configured, with Balance set to grand total minus receipt; for example,
  ''' 1200 - 500 = 700. The after-save task runs only after the voucher's first insert.
  ''' </summary>
  Private Sub AfterSaveTask()
    If MyConfig.SmsAfterCreate Then
      With SMS
        .Template.Field("Company").Value = MyCompany.Company.Title
        .Template.Field("Account").Value = txtCustomer.Text
        .Template.Field("VcNumber").Value = VC.VCNumber
        .Template.Field("Amount").Value = VC.gtotal
        .Template.Field("Balance").Value = (VC.gtotal - txtReceiptAmount.Value)
        .Receipent = txtMobile.Text
      End With
      sSender.Send(SMS)
    End If

    If VC.PriviousStat = RowState.Insert Then
      ' 1 shows a message, 2 closes, 3 asks the opener for a new form and closes, 4 prints and
      ' closes, 5 prints with preview, 6 prints, asks for a new form and closes. Other values do
      ' nothing.
      Select Case MyConfig.AFTERSAVETASK
        Case 1
          manager.MsgBox("Invoice saved.", MsgBoxStyle.OkOnly, "")
        Case 2
          cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
          Me.Close()
        Case 3
          cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
          Me.Close()
        Case 5
          cmdPrint.PerformClick()
        Case 6
          PrintReport(False)
          cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
          Me.Close()
        Case 4
          PrintReport(False)
          Me.Close()
      End Select
    End If
  End Sub

#Region "Customer"
  ''' <summary>
  ''' The new customer form is registered as a child of pPLinker, so its update notice rebinds the
  ''' customer list here.
  ''' </summary>
  Private Sub CreateCustomer()
    Dim F As New frmCustomer
    Dim CL As ChildLinker = pPLinker.AddChild(F)
    F.Add(CL)
  End Sub

  ''' <summary>
  ''' Does nothing without a selected customer; otherwise it opens that customer by its pkid.
  ''' </summary>
  Private Sub EditCustomer()
    If IsNothing(txtCustomer.SelectedItem) Then
      Exit Sub
    End If
    Dim F As New frmCustomer
    Dim CL As ChildLinker = pPLinker.AddChild(F)
    CL.ContentID = txtCustomer.SelectedItem.Item("pkid")
    F.Edit(CL)
  End Sub

  Private Sub lnkAddNewCustomer_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAddNewCustomer.LinkClicked
    CreateCustomer()
  End Sub

  Private Sub lnkEditCustomer_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkEditCustomer.LinkClicked
    EditCustomer()
  End Sub
#End Region

  ''' <summary>
  ''' Reloads the print setup and builds a four-table DataSet for the voucher. It then loads the
  ''' report file named in the configuration and sets its variables. Finally it prints or previews.
  ''' Finally clears isPrinting even when an exception is thrown.
  ''' </summary>
  Private Sub PrintReport(withPreview As Boolean)
    If isPrinting Then Exit Sub
    isPrinting = True
    Try
    MyCompany.PrintSetup = MyCompany.Database.PrintSetupSelect()
    Dim ds As New DataSet
    Dim dt As New DataTable

    ds.Tables.Add(MyCompany.Database.Voucher_SelectHederByID(VC.PkID))
    ' Each table is renamed to the name used as the report's data source.
    ds.Tables(0).TableName = "dsVoucher"

    ds.Tables.Add(MyCompany.Database.VoucherItems_ByVoucherId(VC.PkID))
    ds.Tables(1).TableName = "dsVoucherItem"

    ds.Tables.Add(MyCompany.Database.VoucherItemMsrByVoucherID(VC.PkID))
    ds.Tables(2).TableName = "MsrFrm"

    ds.Tables.Add(MyCompany.Database.VoucherItemAttachmentByVoucherID(VC.PkID))
    ds.Tables(3).TableName = "inv_attachments"

    rpt.Load(MyConfig.ReportPath)
    RWM(rpt)

    ' Variables are assigned after Compile, on the compiled report.
    rpt.Compile()
    rpt("companyname") = MyCompany.Company.Title
    rpt("companyaddress") = MyCompany.Company.Address
    rpt("companycontact") = MyCompany.Company.Contact
    rpt("companywebsite") = MyCompany.Company.Website
    rpt("companyemail") = MyCompany.Company.Email
    rpt("companytaxregnum") = MyCompany.Company.taxRegNum
    rpt("companylogo") = manager.GetImageFromPath(MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO96X96.JPG"))
    rpt("tos") = MyConfig.TOS
    rpt("reporttitle") = MyConfig.ReportTitle

    rpt("curSymbol") = MyCompany.Company.currencySymbol
    ' The same name is written on both sides of the slash; for example, "Dollar" gives
    ' "Dollar/Dollar".
    rpt("curFormalName") = MyCompany.Company.currencyFormalName & "/" & MyCompany.Company.currencyFormalName
    rpt("curDecPortion") = MyCompany.Company.currencyDecimalPortion & "/" & MyCompany.Company.currencyDecimalPortion

    ' A logo file in the print setup replaces the workspace logo. The image is copied into a new
    ' Bitmap and the loaded one is disposed, so the file is not held open.
    If IO.File.Exists(MyCompany.PrintSetup.LogoPath) Then
      Using logoImg As Image = Image.FromFile(MyCompany.PrintSetup.LogoPath)
        rpt("companylogo") = New Bitmap(logoImg)
      End Using
    End If

    rpt.RegData(ds)

    If withPreview Then
      rpt.Show(My.Forms.frmMain)
    Else
      rpt.Print()
    End If

    dt.Dispose()
    ds.Dispose()
    Finally
      isPrinting = False
    End Try
  End Sub

  ''' <summary>
  ''' Only a saved invoice can be printed; a new one just beeps.
  ''' </summary>
  Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
    If VC.Stat = RowState.NewRow Then
      Beep()
      Exit Sub
    End If
    PrintReport(True)
  End Sub

  Private Sub btShowDropDown_Click(sender As Object, e As EventArgs)

  End Sub

  ''' <summary>
  ''' Removes the current item after confirmation. A line already saved, in Update state, is marked
  ''' Delete and moved to the trash so that the next save deletes it. A new line is simply dropped.
  ''' </summary>
  Private Sub GbButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GbButton6.Click
    If IsNothing(BSItems.Current) Then
      Exit Sub
    End If

    If manager.MsgBox("Are you sure?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.No Then
      Exit Sub
    End If

    Dim I As VoucherItem = BSItems.Current
    If I.Stat = RowState.Update Then
      I.Stat = RowState.Delete
      VC.ItemLines.MoveToTrash(I)
    End If

    BSItems.RemoveCurrent()
    ' PostData and the totals run with the removed line, then line numbers are regenerated.
    PostData(I)
    VC.InvoiceCalcs()
    dgItems.SummaryCellSetValue(0, 8, VC.SubTotal, True)
    dgTax.SummaryCellSetValue(0, 1, VC.TaxAmount, True)
    dgSales.SummaryCellSetValue(0, 1, VC.SubTotal, True)
    ReGenLineSr()
  End Sub

  ''' <summary>
  ''' Removes the customer popup from the info panel and breaks the link to the opener before
  ''' disposing the form.
  ''' </summary>
  Private Sub frmInvoice_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    If Not IsNothing(CustomerInfoPopup) Then
      manager.PanelInfo_RemoveControl(CustomerInfoPopup)
    End If
    cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
    Me.Dispose()
  End Sub

  ''' <summary>
  ''' Deleting works only on a saved invoice. On a gbException the message is shown and the form
  ''' stays open; otherwise the opener refreshes and the form closes.
  ''' </summary>
  Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
    If VC.Stat = RowState.NewRow Then
      Beep()
      Exit Sub
    End If

    If manager.MsgBox("Are you sure to delete this invoice?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.No Then
      Exit Sub
    End If
    Try
      VC.Delete(MyCompany.Database)
      cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
      Me.Close()
    Catch ex As gbException
      manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
    End Try
  End Sub
#Region "Buttons"
  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    Me.Close()
  End Sub
#End Region

  ''' <summary>
  ''' Shows the new totals: Mono's BindingSource over the voucher passes no property change on to
  ''' the bindings.
  ''' </summary>
  Private Sub VC_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles VC.PropertyChanged
    For Each box As Control In {txtSubTotal, txtTaxAmount, txtRoundedOff, txtGtotal}
      If box.DataBindings.Count > 0 Then box.DataBindings(0).ReadValue()
    Next
  End Sub

  ''' <summary>
  ''' Validation has put the typed rounding in VC.roundedOff; the grand total and the rounding
  ''' posting follow it.
  ''' </summary>
  Private Sub txtRoundedOff_Validated(sender As Object, e As EventArgs) Handles txtRoundedOff.Validated
    VC.InvoiceCalcs()
    PostRounding()
  End Sub

  Private Sub txtDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.ValueChanged
  End Sub

#Region "Process"

#End Region

#Region "Customer Handling"

  Private Sub txtCustomer_Disposed(sender As Object, e As EventArgs) Handles txtCustomer.Disposed

  End Sub

  Private Sub txtCustomer_TextChanged(sender As Object, e As EventArgs) Handles txtCustomer.TextChanged

  End Sub

#End Region

  Private Sub Panel4_Paint(sender As Object, e As PaintEventArgs)

  End Sub

  ''' <summary>
  ''' Edits the configuration together with the invoice number counter. On OK the customer filter is
  ''' applied again and the configuration is saved.
  ''' </summary>
  Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
    Dim NumberCounter = MyCompany.MasterSetup.Item(MasterUIDEnum.Invoice)
    Dim NumStart As Integer = NumberCounter.StartNum

    If My.Forms.frmFormConfig.ShowConfig(New Object() {MyConfig, NumberCounter}) = Windows.Forms.DialogResult.OK Then
      txtCustomer.FilterColumn(MyConfig.CustomerFilterColumn)
      txtCustomer.Columns.ActiveSearchColumn.SearchMethod = MyConfig.CustomerFilterMethod
      gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
      ' A changed start number, once confirmed, sets PrvKey to one less than the start; for
      ' example, 1000 gives 999, so the next invoice is 1000. Declining writes nothing to the
      ' counter.
      If Not (NumStart = NumberCounter.StartNum) Then
        If manager.MsgBox("Starting number has been changed. This will reset counting." & vbCrLf & "Select Ok to continue and select Cancel to abort the operation.", MsgBoxStyle.OkCancel, "") = Windows.Forms.DialogResult.OK Then
          NumberCounter.PrvKey = (NumberCounter.StartNum - 1)
          NumberCounter.UpdateToDB(MyCompany.Database, True)
        End If
      Else
        NumberCounter.UpdateToDB(MyCompany.Database, False)
      End If
    End If
  End Sub

#Region "server Events"

  ''' <summary>
  ''' Handles the voucher's own writes, not those of items or postings. Only an insert advances the
  ''' invoice counter; each action sets a status message and adds a log entry.
  ''' </summary>
  Private Sub VC_SendToDBCompleted(ByVal PkID As Long, ByVal ActionCompleted As gbData.Common.Common.RowState) Handles VC.SendToDBCompleted
    Select Case ActionCompleted
      Case RowState.Insert
        MyCompany.MasterSetup.Item(MasterUIDEnum.Invoice).UpdatePrvKey(MyCompany.Database)
        SetGlobalMessage("Invoice #{0} is created.", VC.VCNumber)
        MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Add))
      Case RowState.Update
        SetGlobalMessage("Invoice #{0} is updated.", VC.VCNumber)
        MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Edit))
      Case RowState.Delete
        SetGlobalMessage("Invoice #{0} is deleted.", VC.VCNumber)
        MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Delete))
      Case Else
    End Select
  End Sub
#End Region


  Private Sub rpt_GotoComp(sender As Object, e As Stimulsoft.Report.StiGotoCompEventArgs) Handles rpt.GotoComp

  End Sub
  Private Sub rpt_Printed(sender As Object, e As EventArgs) Handles rpt.Printed
  End Sub

  ''' <summary>
  ''' When a customer form reports an update, the customer list is reloaded and the selection is
  ''' cleared.
  ''' </summary>
  Private Sub pPLinker_ChildNotifying(e As gbLinkerUpdateEvent) Handles pPLinker.ChildNotifying
    Select Case e.TaskPerform
      Case gbLinker.gbTask.UpdateParentDG
        CustomerBind()
        txtCustomer.Value = Nothing
        txtCustomer.Focus()
    End Select
  End Sub

  Private Sub FocusItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FocusItemsToolStripMenuItem.Click
    dgItems.Focus()
  End Sub

  Private Sub NewCustomnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewCustomnerToolStripMenuItem.Click
    CreateCustomer()
  End Sub

  Private Sub EditCustomerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditCustomerToolStripMenuItem.Click
    EditCustomer()
  End Sub

  Private Sub txtAddress_MouseUp(sender As Object, e As MouseEventArgs) Handles txtAddress.MouseUp
  End Sub

  Private Sub txtAddress_TextChanged(sender As Object, e As EventArgs) Handles txtAddress.TextChanged
  End Sub

  Private Sub txtMobile_TextChanged(sender As Object, e As EventArgs) Handles txtMobile.TextChanged

  End Sub

  Private Sub dgItems_Load(sender As Object, e As EventArgs) Handles dgItems.Load

  End Sub


  ''' <summary>
  ''' Focuses the invoice number when the opener invokes this form through the link.
  ''' </summary>
  Private Sub cLinker_Invoke() Handles cLinker.Invoke
    txtInvNum.Focus()
  End Sub

  ''' <summary>
  ''' The job status tab, at index 2, loads only for a saved voucher and is reloaded on each visit.
  ''' </summary>
  Private Sub tbMain_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tbMain.SelectedIndexChanged
    If tbMain.SelectedIndex = 2 And VC.PkID > 0 Then
      dgJobStatus.DataSource = MyCompany.Database.VoucherItemStatusByVoucherID(VC.PkID)
    End If
  End Sub

  Private Sub dgJobStatus_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

  End Sub

  ''' <summary>
  ''' Display values come from gbColumnFormatter's format codes; a delivered row also gets a tooltip
  ''' showing its DeliveredDate.
  ''' </summary>
  Private Sub dgJobStatus_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgJobStatus.CellFormatting
    Select Case dgJobStatus.Grid.Columns(e.ColumnIndex).Name
      Case "isCompleted"
        e.Value = String.Format(New gbColumnFormatter, "{0:IS}", e.Value)

      Case "isDelivered"
        If e.Value = DeliveryStatusEnum.Deliverd Then
          dgJobStatus.Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Delivered  on " & dgJobStatus.Grid.Rows(e.RowIndex).DataBoundItem("DeliveredDate")
        End If
        e.Value = String.Format(New gbColumnFormatter, "{0:DS}", e.Value)

      Case "priority"
        e.Value = String.Format(New gbColumnFormatter, "{0:PR}", e.Value)

    End Select

  End Sub

  ''' <summary>
  ''' Opens work allocation for the item's pkid and reloads the status grid when the allocation
  ''' returns Add.
  ''' </summary>
  Private Sub dgJobStatus_GridDoubleClick(sender As Object, e As MouseEventArgs) Handles dgJobStatus.GridDoubleClick
    If IsNothing(dgJobStatus.Grid.CurrentRow) Then
      Exit Sub
    End If
    Dim R As DataRowView = dgJobStatus.Grid.CurrentRow.DataBoundItem
    Dim ItemId As Integer = R.Item("pkid")
    If My.Forms.frmWorkAllocation.ShowAssign(ItemId) = MasterStatus.Add Then
      dgJobStatus.DataSource = MyCompany.Database.VoucherItemStatusByVoucherID(VC.PkID)
    End If
  End Sub
  Private Sub dgJobStatus_Load(sender As Object, e As EventArgs) Handles dgJobStatus.Load

  End Sub


  ''' <summary>
  ''' Appends a copy of the current item, then scrolls, recomputes totals and renumbers lines in the
  ''' same way as adding a new item.
  ''' </summary>
  Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click
    If Not IsNothing(BSItems.Current) Then
      Dim I As New VoucherItem
      I = CType(BSItems.Current, VoucherItem).Copy()
      BSItems.Add(I)

      PostData(I)
      If dgItems.Grid.Rows.Count > 0 Then
        dgItems.Grid.FirstDisplayedScrollingRowIndex = (dgItems.Grid.Rows.Count() - 1)
      End If
      VC.InvoiceCalcs()
      dgItems.SummaryCellSetValue(0, 8, VC.SubTotal, True)
      dgTax.SummaryCellSetValue(0, 1, VC.TaxAmount, True)
      dgSales.SummaryCellSetValue(0, 1, VC.SubTotal, True)

      ReGenLineSr()
      Me.Focus()

    End If
  End Sub

  ''' <summary>
  ''' Numbers the new sundry posting one past the current count, so two existing postings give 3. It
  ''' is added to the list only when the dialog returns Add.
  ''' </summary>
  Private Sub cmdAddSundry_Click(sender As Object, e As EventArgs)
    Dim l As New VoucherPosting
    l.sr = VC.SundryPostings.Count + 1
    l.PostType = PostEnum.Sundry
    l.VcDate = VC.VcDate

    Select Case My.Forms.frmAddPosting.Add(l, MyConfig)
      Case MasterStatus.Add
        BSSundries.Add(l)
        Dim cp As Decimal = VC.SundryPostingsDebitCount
        Dim cn As Decimal = VC.SundryPostingsCreditCount

    End Select
  End Sub

  ''' <summary>
  ''' Columns 2 and 3 are shown through gbColumnFormatter's amount format.
  ''' </summary>
  Private Sub dgSundries_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
    Select Case e.ColumnIndex
      Case 2
        e.Value = String.Format(String.Format(New gbColumnFormatter, "{0:AMT}", e.Value))
      Case 3
        e.Value = String.Format(String.Format(New gbColumnFormatter, "{0:AMT}", e.Value))
    End Select
  End Sub

  Private Sub dgSundries_Load(sender As Object, e As EventArgs)

  End Sub

  Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

  End Sub

  ''' <summary>
  ''' Only a new invoice takes the stored receipt account; an edited one keeps the account Edit
  ''' loaded.
  ''' </summary>
  Private Sub frmInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Falls back to the cash account when nothing has been stored before.
    If VC.Stat = RowState.NewRow Then
      txtReceiptAccount.SelectedValue = GetSetting(Application.ProductName, "Genral", "DefaultReceiptAccount", AccountsEnum.Cash)
    End If
    ' The SMS template gets its fields here, once per form.
    Call SetupSMS()
  End Sub

  Private Sub Panel4_Paint_1(sender As Object, e As PaintEventArgs) Handles Panel4.Paint

  End Sub

  Private Sub txtReceiptAccount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtReceiptAccount.SelectedIndexChanged

  End Sub
End Class
