Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' The vouchers as a user makes them from the dashboard: invoice (job card), receipt, payment,
''' journal and payroll, saved, opened again and printed, and the rules they rest on.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class VoucherTests
    Private Folder As String
    Private Main As frmMain
    Private Customer1, Customer2 As Integer
    Private Shirt, Alteration As Integer

    ''' <summary>
    ''' A first run to the dashboard, two customers, a goods item and a service item with the
    ''' Gents measurement form.
    ''' </summary>
    <SetUp>
    Public Sub OpenNewCompany()
        Folder = Ui.NewFolder()
        Ui.AnswerMessages()
        Ui.WhenShown(Of frmRestore)(Sub(f) Ui.Click(f.lblNew))
        OpenCompany(Folder)
        Ui.WhenShown(Of frmCompany)(
            Sub(f)
                f.txtTitle.Text = "Stitch Well"
                f.txtCulture.SelectedValue = "en-GB"
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.WhenShown(Of frmFY)(
            Sub(f)
                f.txtBookName.Text = "First year"
                Ui.Click(f.cmdSave)
            End Sub)
        ' The forms put themselves in the program's main window; it loads once per test run, so
        ' a later test reads the new company into it again.
        Main = Global.QUATATIX.My.MyProject.Forms.frmMain
        If Main.Visible OrElse Main.IsHandleCreated Then Main.IntCompany()
        Main.Show()
        Customer1 = NewCustomer("Asha", "9000000001")
        Customer2 = NewCustomer("Ravi", "9000000002")
        Shirt = NewItem("Shirt", 500, YesNoEnum.No, Nothing)
        Alteration = NewItem("Suit", 1200, YesNoEnum.Yes, 1)
    End Sub

    <TearDown>
    Public Sub DropCompany()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot Main AndAlso Not TypeOf f Is frmMain Then f.Dispose()
        Next
        Main.Hide()
        MyCompany.Database.DisconnectDatabase()
        Directory.Delete(Folder, True)
    End Sub

    Private Function NewCustomer(name As String, mobile As String) As Integer
        Dim a As New account With {.title = name, .code = name.ToLower, .acctype = AccTypesEnum.Customer, .mobile = mobile, .address = "Main Road", .contact = mobile}
        a.OpBalPost.FyID = MyCompany.ActiveFY.id
        a.SendToDB(MyCompany.Database)
        Return CInt(a.PkId)
    End Function

    Private Function NewItem(name As String, price As Decimal, service As YesNoEnum, msrFrm As Long?) As Integer
        Dim i As New item With {.title = name, .price = price, .isService = service, .msrFrmId = msrFrm}
        If msrFrm.HasValue Then i.ProcessColection.Add(New itemProcess With {.ProcessId = 2, .rate = 200, .duration = 4, .sr = 1})
        i.SendToDB(MyCompany.Database)
        Return i.PkId
    End Function

    ''' <summary>
    ''' Picks the row with this value in a grid combo as a user's click on it does.
    ''' </summary>
    Private Sub Pick(box As Object, value As Object)
        box.Value = value
        box.GetType().GetMethod("PickRow", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {box.SelectedItem})
    End Sub

    ''' <summary>
    ''' Adds a line through the item dialog: picks the item by id and sets the quantity.
    ''' </summary>
    Private Sub AddLine(inv As frmInvoice, itemId As Integer, qty As Decimal, Optional remark As String = "")
        Ui.WhenShown(Of frmItemSelect)(
            Sub(f)
                Pick(f.txtItem, itemId)
                Enter(f.txtQnt, qty.ToString)
                f.txtRemark.Text = remark
                Ui.Click(f.GbButton1)
            End Sub)
        Ui.Click(inv.GbButton1)
    End Sub

    ''' <summary>
    ''' Types into a box and leaves it.
    ''' </summary>
    Private Sub Enter(box As Control, text As String)
        box.Text = text
        Ui.Raise(box, "OnValidating", New System.ComponentModel.CancelEventArgs)
        Ui.Raise(box, "OnValidated", EventArgs.Empty)
    End Sub

    Private Sub ClickLink(l As LinkLabel)
        Ui.Raise(l, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(l.Links(0)))
    End Sub

    Private Function Ctl(f As Form, name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Opens a new voucher from its dashboard shortcut (a double click on it) and returns the form.
    ''' </summary>
    Private Function FromShortcut(Of T As Form)(tag As String) As T
        Dim list = Global.QUATATIX.My.MyProject.Forms.frmDashboard.Shortcuts1.lvShortCuts
        list.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = tag).Selected = True
        Ui.Raise(list, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Function NewInvoice(customer As Integer) As frmInvoice
        Dim inv = FromShortcut(Of frmInvoice)("new_inv")
        Pick(inv.txtCustomer, customer)
        Return inv
    End Function

    Private Function OpenInvoice(id As Integer) As frmInvoice
        Dim inv As New frmInvoice
        Dim l = New gbLinker(Main).AddChild(inv)
        l.ContentID = id
        inv.Edit(l)
        Return inv
    End Function

    Private Function Scalar(sql As String) As Object
        Return MyCompany.Database.ExecuteSql(sql).Rows(0)(0)
    End Function

    ''' <summary>
    ''' An invoice for a customer with a goods line and a service line with a measurement and an
    ''' attachment, and an advance received, is saved, opened again, edited and previewed.
    ''' </summary>
    <Test>
    Public Sub InvoiceIsSavedReopenedAndPrinted()
        Dim pic = Path.Combine(Folder, "cloth.png")
        Using b As New Drawing.Bitmap(8, 8)
            b.Save(pic)
        End Using
        Dim inv = NewInvoice(Customer1)
        AddLine(inv, Shirt, 2, "Cotton white")
        Ui.WhenShown(Of frmItemSelect)(
            Sub(f)
                Pick(f.txtItem, Alteration)
                Enter(f.txtQnt, "1")
                f.dgRecords.Rows(0).Cells("answervalue").Value = "40"
                Ui.WhenShown(Of frmInvoiceAttachment)(
                    Sub(a)
                        a.txtFilePath.Text = pic
                        a.txtRemark.Text = "Cloth"
                        Ui.Click(a.cmdOk)
                    End Sub)
                f.tbDetails.SelectedTab = f.TabPage2
                Ui.Click(f.cmdAddAttach)
                Ui.Click(f.GbButton1)
            End Sub)
        Ui.Click(inv.GbButton1)
        Enter(inv.txtReceiptAmount, "400")
        Ui.Click(inv.cmdSave)
        Assert.That(Ui.Messages, Iz.EqualTo({"Invoice saved."}))
        ' The dashboard's month chart has the invoice's bar at once.
        Dim bars = CType(Global.QUATATIX.My.MyProject.Forms.frmDashboard.SalesChart1.chartStat.DataSource, DataTable)
        Assert.That(bars.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("TotalSales"))), Iz.EqualTo({2200D}))
        inv.Dispose()
        Dim vc = MyCompany.Database.ExecuteSql("select gtotal, Address, contact from Voucher").Rows(0)
        Assert.That(vc.ItemArray.Select(Function(v) CStr(v)), Iz.EqualTo({"2200", "Main Road", "9000000001"}))
        Assert.That(Scalar("select answervalue from VoucherItemMsr where quesid = 1"), Iz.EqualTo("40"))
        Assert.That(Scalar("select remark from VoucherItemAttachment"), Iz.EqualTo("Cloth"))
        Assert.That(Scalar("select remark from VoucherItem where ItemId = " & Shirt), Iz.EqualTo("Cotton white"))

        inv = OpenInvoice(1)
        Assert.That(inv.dgItems.Grid.Rows.Count, Iz.EqualTo(2))
        Assert.That(inv.txtGtotal.Value, Iz.EqualTo(2200D))
        Assert.That(inv.txtReceiptAmount.Value, Iz.EqualTo(400D))
        Dim remark As String = Nothing
        Ui.WhenShown(Of frmItemSelect)(
            Sub(f)
                remark = f.txtRemark.Text
                Enter(f.txtQnt, "3")
                Ui.Click(f.GbButton1)
            End Sub)
        inv.dgItems.Grid.CurrentCell = inv.dgItems.Grid.Rows(0).Cells(inv.dgItems.Grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
        Ui.Raise(inv.dgItems, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.That(remark, Iz.EqualTo("Cotton white"))
        Ui.Click(inv.cmdSave)
        ' The customer owes the total less the advance taken into cash.
        Dim today = MyCompany.Company.CurrentDate
        Assert.That(MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, today, Customer1), Iz.EqualTo(-2300D))
        Assert.That(MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, today, AccountsEnum.Cash), Iz.EqualTo(-400D))
        Ui.Click(inv.cmdPrint)
        Dim preview = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text.Contains("Invoice") AndAlso Not TypeOf f Is frmInvoice)
        Assert.That(preview, Iz.Not.Null)
        ' The customer's next suit starts from the measurement taken before.
        Dim previous As String = Nothing, answer As Object = Nothing
        Ui.WhenShown(Of frmItemSelect)(
            Sub(f)
                Pick(f.txtItem, Alteration)
                previous = f.lblRemark.Text
                answer = f.dgRecords.Rows(0).Cells("answervalue").Value
                Ui.Click(f.cmdCancel)
            End Sub)
        Ui.Click(NewInvoice(Customer1).GbButton1)
        Assert.That(previous, Does.StartWith("Previous Visit was on"))
        Assert.That(answer, Iz.EqualTo("40"))
        Assert.That(Ui.Messages, Iz.EqualTo({"Invoice saved."}))
    End Sub
    ''' <summary>
    ''' An invoice opened again keeps the receipt account of its advance, though a later invoice
    ''' took its advance into another account.
    ''' </summary>
    <Test>
    Public Sub ReopenedInvoiceKeepsItsReceiptAccount()
        Dim bank As New account With {.title = "Bank", .code = "bank", .acctype = AccTypesEnum.BankAccounts}
        bank.SendToDB(MyCompany.Database)
        For Each receipt In {CInt(AccountsEnum.Cash), CInt(bank.PkId)}
            Dim inv = NewInvoice(Customer1)
            AddLine(inv, Shirt, 1)
            inv.txtReceiptAccount.SelectedValue = receipt
            Enter(inv.txtReceiptAmount, "100")
            Ui.Click(inv.cmdSave)
            inv.Dispose()
        Next
        Ui.Click(OpenInvoice(1).cmdSave)
        Dim today = MyCompany.Company.CurrentDate
        Assert.That(MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, today, AccountsEnum.Cash), Iz.EqualTo(-100D))
        Assert.That(MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, today, CInt(bank.PkId)), Iz.EqualTo(-100D))
    End Sub

    ''' <summary>
    ''' Adds a posting through the posting dialog that the button opens.
    ''' </summary>
    Private Sub AddPosting(button As Control, acc As Integer, side As AmountEnum, amount As Decimal)
        Ui.WhenShown(Of frmAddPosting)(
            Sub(f)
                Pick(f.txtAccount, acc)
                f.txtAmtType.SelectedValue = side
                Enter(f.txtAmount, amount.ToString)
                Ui.Click(f.cmdOK)
            End Sub)
        Ui.Click(button)
    End Sub

    ''' <summary>
    ''' Receipt, payment and journal: a single posting of nothing is no posting, one posting is
    ''' refused as unbalanced, two that balance are saved, opened again, saved again and previewed.
    ''' </summary>
    <Test>
    Public Sub ReceiptPaymentJournalBalanceReopenAndPrint()
        Dim tags = {"new_rec", "new_pay", "new_jour"}
        Dim titles = {"Receipt", "Payment", "Journal"}
        Dim sides = {AmountEnum.Dr, AmountEnum.Cr, AmountEnum.Dr}
        For n = 0 To 2
            Dim v As Object = FromShortcut(Of Form)(tags(n))
            AddPosting(Ctl(v, "GbButton1"), AccountsEnum.Cash, sides(n), 0)
            Ui.Click(Ctl(v, "cmdSave"))
            v.Dispose()
            v = FromShortcut(Of Form)(tags(n))
            AddPosting(Ctl(v, "GbButton1"), AccountsEnum.Cash, sides(n), 500)
            Ui.Click(Ctl(v, "cmdSave"))
            AddPosting(Ctl(v, "GbButton1"), Customer1, 3 - sides(n), 500)
            Ui.Click(Ctl(v, "cmdSave"))
            v.Dispose()
            v = Activator.CreateInstance(v.GetType)
            Dim l = New gbLinker(Main).AddChild(v)
            l.ContentID = n + 1
            v.Edit(l)
            Assert.That(Ctl(v, "dgPostings").Grid.Rows.Count, Iz.EqualTo(2))
            Ui.Click(Ctl(v, "cmdSave"))
            Ui.Click(Ctl(v, "cmdPrint"))
            Dim preview = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Text.Contains(titles(n)) AndAlso f.GetType.Namespace <> "QUATATIX")
            ' The page is printed in the company's culture.
            Dim report = preview.GetType().GetField("report", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(preview)
            Assert.That(report.GlobalizationManager.Culture.Name, Iz.EqualTo("en-GB"), titles(n))
        Next
        Assert.That(Ui.Messages, Iz.EqualTo(Enumerable.Repeat({"No posting to voucher!", "Debits must equal credits!"}, 3).SelectMany(Function(x) x)))
    End Sub

    ''' <summary>
    ''' A new payment set to print and close after its save leaves the dashboard's open forms.
    ''' </summary>
    <Test>
    Public Sub PaymentPrintedAndClosedAfterSaveLeavesTheDashboard()
        Dim v = FromShortcut(Of frmPayment)("new_pay")
        Ui.WhenShown(Of frmFormConfig)(
            Sub(f)
                CType(f.pgConfig.SelectedObject, PaymentConfiguration).AfterSaveTask = gbLocalConfiguration.AfterSaveTaskEnum.PrintThenCloseForm
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdConfig)
        AddPosting(v.GbButton1, AccountsEnum.Cash, AmountEnum.Cr, 500)
        AddPosting(v.GbButton1, Customer1, AmountEnum.Dr, 500)
        Ui.Click(v.cmdSave)
        Assert.That(v.IsDisposed, Iz.True)
        Dim open = Global.QUATATIX.My.MyProject.Forms.frmDashboard.pLinker.ChildLinkers.Cast(Of ChildLinker)
        Assert.That(open.Any(Function(c) c.Form Is v), Iz.False)
    End Sub

    ''' <summary>
    ''' Receipt, payment and journal: with the first posting removed and another added, the posting
    ''' now first still refers to the other account, not to its own.
    ''' </summary>
    <Test>
    Public Sub PostingsReferToTheOtherAccountAfterTheFirstIsRemoved()
        Dim sides = {AmountEnum.Dr, AmountEnum.Cr, AmountEnum.Dr}
        For n = 0 To 2
            Dim v As Object = FromShortcut(Of Form)({"new_rec", "new_pay", "new_jour"}(n))
            AddPosting(Ctl(v, "GbButton1"), AccountsEnum.Cash, sides(n), 500)
            AddPosting(Ctl(v, "GbButton1"), Customer1, 3 - sides(n), 500)
            Dim grid As DataGridView = Ctl(v, "dgPostings").Grid
            grid.CurrentCell = grid.Rows(0).Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
            Ui.Click(Ctl(v, "cmdRemove"))
            AddPosting(Ctl(v, "GbButton1"), AccountsEnum.Cash, sides(n), 500)
            Ui.Click(Ctl(v, "cmdSave"))
            v.Dispose()
        Next
        Dim vouchers = MyCompany.Database.ExecuteSql("select AccId, RefAccID from VoucherPosting where VcType <> " & CInt(VoucherEnum.OpeningBalance)).Rows.Cast(Of DataRow)
        Assert.That(vouchers.Select(Function(r) CInt(r("AccId")) & ">" & CInt(r("RefAccID"))),
                    Iz.EqualTo(Enumerable.Repeat({Customer1 & ">" & CInt(AccountsEnum.Cash), CInt(AccountsEnum.Cash) & ">" & Customer1}, 3).SelectMany(Function(x) x)))
    End Sub

    ''' <summary>
    ''' Lets the shown windows lay out and paint for a moment.
    ''' </summary>
    Private Sub Pump()
        For n = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>
    ''' In the main window a receipt and a journal from the dashboard are drawn, and closed they
    ''' leave the dashboard filling the window; an invoice opened from the voucher register closes
    ''' back to the register.
    ''' </summary>
    <Test>
    Public Sub VouchersAreDrawnInTheMainWindowAndCloseToTheDashboard()
        Dim dash = Global.QUATATIX.My.MyProject.Forms.frmDashboard
        For Each tag In {"new_rec", "new_jour"}
            Dim v = FromShortcut(Of Form)(tag), painted = False, resizes = 0
            AddHandler v.Paint, Sub() painted = True
            ' A form that resizes itself without end is never drawn (Mono's maximized child against
            ' AutoSize); it is stopped so that the test ends.
            AddHandler v.SizeChanged, Sub()
                                          resizes += 1
                                          If resizes = 100 Then v.BeginInvoke(New MethodInvoker(AddressOf v.Dispose))
                                      End Sub
            Pump()
            Assert.That(painted, Iz.True, tag)
            Ui.Click(Ctl(v, "cmdCancel"))
            Pump()
            Assert.That(dash.WindowState, Iz.EqualTo(FormWindowState.Maximized), tag)
        Next
        Dim inv = NewInvoice(Customer1)
        AddLine(inv, Shirt, 1)
        Ui.Click(inv.cmdSave)
        inv.Dispose()
        Dim reg As New frmVoucherRegister
        Ui.WhenShown(Of frmConfigVoucherRegister)(Sub(c) Ui.Click(c.GbButton1))
        reg.ShowReport(Main)
        reg.dgRecords.Grid.CurrentCell = reg.dgRecords.Grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Ui.Raise(reg.dgRecords.Grid, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        inv = Main.MdiChildren.OfType(Of frmInvoice).Single()
        Dim errors As New List(Of Exception)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) errors.Add(e.Exception)
        AddHandler Application.ThreadException, onError
        Ui.Click(inv.cmdCancel)
        RemoveHandler Application.ThreadException, onError
        Assert.That(errors, Iz.Empty)
        Assert.That(inv.IsDisposed, Iz.True)
        Assert.That(Main.ActiveMdiChild, Iz.SameAs(reg))
    End Sub

    ''' <summary>
    ''' A worker's stitching finished in the period is paid: wages credited to the worker and
    ''' debited to the wages account, the job marked paid; opened again and previewed.
    ''' </summary>
    <Test>
    Public Sub PayrollPaysFinishedWork()
        Dim worker As New account With {.title = "Mohan", .code = "mohan", .acctype = AccTypesEnum.Workers}
        worker.OpBalPost.FyID = MyCompany.ActiveFY.id
        worker.SendToDB(MyCompany.Database)
        Dim inv = NewInvoice(Customer1)
        AddLine(inv, Alteration, 2)
        Ui.Click(inv.cmdSave)
        Dim job = CInt(Scalar("select id from VoucherItemProcess"))
        Dim today = MyCompany.Company.CurrentDate
        MyCompany.Database.VoucherItemProcessUpdateAllotment(job, CInt(worker.PkId), 400, 200, today, today)
        MyCompany.Database.VoucherItemProcessUpdateFinish(job, 200, 400, today, 1)

        Dim pr = FromShortcut(Of frmPayroll)("new_payroll")
        ' Nothing to print before the worker's jobs are generated.
        Ui.Click(pr.cmdPrint)
        pr.txtWorker.SelectedValue = CInt(worker.PkId)
        pr.txtWagesAcc.SelectedValue = CInt(AccountsEnum.WagesPaid)
        Ui.Click(pr.cmdGenReport)
        ' The summary counts the pieces of each item, not its jobs.
        Assert.That(CType(pr.dgSummary.DataSource, DataTable).Rows(0)("QNT"), Iz.EqualTo(2D))
        Ui.Click(pr.cmdSave)
        pr.Dispose()
        pr = New frmPayroll
        Dim l = New gbLinker(Main).AddChild(pr)
        l.ContentID = 2
        pr.Edit(l)
        Assert.That(pr.dgRecords.Grid.Rows.Count, Iz.EqualTo(1))
        Ui.Click(pr.cmdPrint)
        Assert.That(Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text.Contains("Payroll") AndAlso Not TypeOf f Is frmPayroll), Iz.True)
        Assert.That(Ui.Messages, Iz.EqualTo({"Invoice saved."}))
    End Sub
    ''' <summary>
    ''' The dashboard's quick invoice box finds an invoice by its number and opens it.
    ''' </summary>
    <Test>
    Public Sub QuickInvoiceFindsAndOpensInvoice()
        Dim inv = NewInvoice(Customer2)
        AddLine(inv, Shirt, 1)
        Ui.Click(inv.cmdSave)
        inv.Dispose()
        Dim q = Global.QUATATIX.My.MyProject.Forms.frmDashboard.QuickInvoice1
        q.txtInvoice.Text = "INV00001"
        ' A click on the search image, where it stands.
        Ui.ClickAt(q.lnkSearch, 13, 13)
        Assert.That(q.lblCustomer.Text, Does.Contain("Ravi"))
        ClickLink(q.lnkInvoice)
        Dim opened = Application.OpenForms.OfType(Of frmInvoice).Single()
        Assert.That(opened.Text, Iz.EqualTo("Invoice : INV00001"))
        q.txtInvoice.Text = "INV00009"
        Ui.ClickAt(q.lnkSearch, 13, 13)
        Assert.That(Ui.Messages, Iz.EqualTo({"Invoice saved.", "Invoice not found."}))
    End Sub

    ''' <summary>
    ''' A service item with no measurement form goes on the invoice like any other, with no
    ''' measurement questions.
    ''' </summary>
    <Test>
    Public Sub ServiceItemWithoutMeasurementFormIsInvoiced()
        Dim kurta = NewItem("Kurta", 300, YesNoEnum.Yes, Nothing)
        Dim inv = NewInvoice(Customer1)
        AddLine(inv, kurta, 1)
        Ui.Click(inv.cmdSave)
        Assert.That(Ui.Messages, Iz.EqualTo({"Invoice saved."}))
        Assert.That(Scalar("select count(*) from VoucherItem where ItemId = " & kurta), Iz.EqualTo(1))
    End Sub

    ''' <summary>
    ''' The checks before a save: an invoice without a customer, a receipt without postings.
    ''' </summary>
    <Test>
    Public Sub VouchersRefuseMissingCustomerAndPostings()
        Dim inv = FromShortcut(Of frmInvoice)("new_inv")
        Ui.Click(inv.cmdSave)
        Ui.Click(inv.GbButton1)
        Dim rec = FromShortcut(Of frmReceipt)("new_rec")
        Ui.Click(rec.cmdSave)
        Assert.That(Ui.Messages, Iz.EqualTo({"Select customer!", "Select customer!", "No posting to voucher!"}))
        Assert.That(MyCompany.Database.VoucherCount(), Iz.EqualTo(0))
    End Sub

    ''' <summary>
    ''' The unregistered trial saves invoices up to TrialMaxVouchers vouchers, and no more.
    ''' </summary>
    <Test>
    Public Sub TrialRefusesInvoicesPastItsLimit()
        MyCompany.Database.BeginTransaction()
        For n = 1 To TrialMaxVouchers - 1
            Dim v As New Voucher With {.FyID = MyCompany.ActiveFY.id, .VcType = VoucherEnum.Journal, .VCNumber = "J" & n,
                .VcDate = MyCompany.Company.CurrentDate, .UserId = 1}
            v.SendToDB(MyCompany.Database)
        Next
        MyCompany.Database.CommitTransaction()
        For Each c In {Customer1, Customer2}
            Dim inv = NewInvoice(c)
            AddLine(inv, Shirt, 1)
            Ui.Click(inv.cmdSave)
        Next
        Assert.That(MyCompany.Database.VoucherCount(), Iz.EqualTo(TrialMaxVouchers))
        Assert.That(Ui.Messages, Iz.EqualTo({"Invoice saved.", "Sorry you've reached max usage limit allowed in trial version."}))
    End Sub

    ''' <summary>
    ''' Set in the form's configuration, a saved invoice is previewed and sends the customer an SMS
    ''' through the gateway.
    ''' </summary>
    <Test>
    Public Sub InvoiceSendsSmsAfterSave()
        Dim port = 18000 + New Random().Next(1000)
        Dim gateway As New Net.HttpListener
        gateway.Prefixes.Add("http://127.0.0.1:" & port & "/")
        gateway.Start()
        sSender.Connection.BaseUrl = "http://127.0.0.1:" & port & "/sms/send"
        Dim inv = NewInvoice(Customer1)
        Ui.WhenShown(Of frmFormConfig)(
            Sub(f)
                Dim cfg As InvoiceConfiguration = f.pgConfig.SelectedObject
                cfg.SmsAfterCreate = True
                cfg.SMSTemplate = cfg.SMSTemplate.Replace("Thanks for visit us", "Thanks & see you")
                cfg.AFTERSAVETASK = gbLocalConfiguration.AfterSaveTaskEnum.PrintPreview
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(inv.cmdConfig)
        AddLine(inv, Shirt, 2)
        Ui.Click(inv.cmdSave)
        Assert.That(Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text.Contains("Invoice") AndAlso Not TypeOf f Is frmInvoice), Iz.True)
        ' Each of three invoices in a row sends its SMS.
        For n = 2 To 3
            inv = NewInvoice(Customer1)
            AddLine(inv, Shirt, 2)
            Ui.Click(inv.cmdSave)
        Next
        Dim queries As New List(Of String)
        Dim sent = Now
        Dim received = gateway.BeginGetContext(Nothing, Nothing)
        Using Ui.FreeConnectionsLater(sSender.Connection.BaseUrl)
            While queries.Count < 3 AndAlso Now < sent.AddSeconds(10)
                Application.DoEvents()
                If received.IsCompleted Then
                    Dim ctx = gateway.EndGetContext(received)
                    queries.Add("to=" & ctx.Request.QueryString.GetValues("to")(0) & "&&text=" & ctx.Request.QueryString.GetValues("text")(0))
                    ctx.Response.Close()
                    received = gateway.BeginGetContext(Nothing, Nothing)
                End If
            End While
        End Using
        gateway.Stop()
        Assert.That(Now, Iz.LessThan(sent.AddSeconds(5)), "The third SMS waited for a connection.")
        For n = 1 To 3
            Assert.That(queries, Has.Exactly(1).Contains("to=9000000001&&text=Hi Asha, Inv. INV0000" & n & " is genrated. Of Amount Rs 1000"))
        Next
        ' An "&" in the text reaches the gateway as part of the text.
        Assert.That(queries, Has.Exactly(2).EndWith("Thanks & see you."))
    End Sub

    ''' <summary>
    ''' Picked in a new invoice, a customer's panel, scaled to the screen's font, stands whole on
    ''' the screen. Its mobile and e-mail links show their whole text: the text fits the link, and
    ''' a click at its top left and bottom right, where the link aligns it, reaches the link.
    ''' </summary>
    <Test>
    Public Sub CustomerPanelStandsWholeOnScreen()
        Dim inv = NewInvoice(Customer1)
        Dim panel = CType(GetType(frmInvoice).GetField("CustomerInfoPopup", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(inv), CustInfo)
        Dim shown = panel.Parent.RectangleToScreen(panel.Parent.ClientRectangle)
        Assert.That(shown.Contains(panel.RectangleToScreen(panel.ClientRectangle)), Iz.True)
        Assert.That(Screen.PrimaryScreen.WorkingArea.Contains(shown), Iz.True)
        For Each lnk In {panel.txtMobile, panel.txtEmail}
            Dim clicks = 0
            AddHandler lnk.LinkClicked, Sub() clicks += 1
            Dim text = TextRenderer.MeasureText(lnk.Text, lnk.Font, Drawing.Size.Empty, TextFormatFlags.NoPadding)
            Assert.That(lnk.Padding.Left + text.Width, Iz.LessThanOrEqualTo(lnk.Width), lnk.Text)
            Dim top = If(lnk.TextAlign = Drawing.ContentAlignment.TopLeft, 0, (lnk.Height - text.Height) \ 2)
            Ui.ClickAt(lnk, lnk.Padding.Left + 2, top + 2)
            Ui.ClickAt(lnk, lnk.Padding.Left + text.Width - 2, top + text.Height - 2)
            Assert.That(clicks, Iz.EqualTo(2), lnk.Text)
        Next
    End Sub

    Private Sub Mouse(c As Control, what As String, x As Integer, y As Integer)
        Ui.Raise(c, what, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ''' <summary>
    ''' An invoice line gets two attachments: a camera snapshot and a hand note drawn with the pen,
    ''' a text and the eraser. Both are saved as pictures beside the data.
    ''' </summary>
    <Test>
    Public Sub AttachmentsFromCameraAndHandNote()
        Dim inv = NewInvoice(Customer1)
        Ui.WhenShown(Of frmItemSelect)(
            Sub(f)
                Pick(f.txtItem, Alteration)
                Enter(f.txtQnt, "1")
                f.tbDetails.SelectedTab = f.TabPage2
                Ui.WhenShown(Of frmInvoiceAttachment)(
                    Sub(a)
                        Ui.WhenShown(Of frmCam)(
                            Sub(c)
                                Dim until = Now.AddSeconds(10)
                                Ui.Click(c.cmdCapture)
                                While c.picPreview.Image Is Nothing AndAlso Now < until
                                    Application.DoEvents()
                                    Ui.Click(c.cmdCapture)
                                End While
                                Ui.Click(c.GbButton3)
                            End Sub)
                        Ui.Click(a.cmdCapture)
                        Ui.Click(a.cmdOk)
                    End Sub)
                Ui.Click(f.cmdAddAttach)
                Ui.WhenShown(Of frmInvoiceAttachment)(
                    Sub(a)
                        Ui.WhenShown(Of frmHandNote)(
                            Sub(h)
                                h.PenToolStripMenuItem.PerformClick()
                                Mouse(h.PicPaintArea, "OnMouseDown", 10, 10)
                                Mouse(h.PicPaintArea, "OnMouseMove", 60, 40)
                                Mouse(h.PicPaintArea, "OnMouseUp", 60, 40)
                                h.EraserToolStripMenuItem.PerformClick()
                                Mouse(h.PicPaintArea, "OnMouseDown", 30, 20)
                                Mouse(h.PicPaintArea, "OnMouseMove", 35, 25)
                                Mouse(h.PicPaintArea, "OnMouseUp", 35, 25)
                                h.ToolStripButton4.PerformClick()
                                Ui.WhenShown(Of frmAddText)(
                                    Sub(t)
                                        t.txtText.Text = "Sleeve 24"
                                        Ui.Click(t.GbButton2)
                                    End Sub)
                                Mouse(h.PicPaintArea, "OnMouseClick", 80, 80)
                                Ui.Click(h.cmdSave)
                            End Sub)
                        Ui.Click(a.GbButton2)
                        Ui.Click(a.cmdOk)
                    End Sub)
                Ui.Click(f.cmdAddAttach)
                Ui.Click(f.GbButton1)
            End Sub)
        Ui.Click(inv.GbButton1)
        Ui.Click(inv.cmdSave)
        Dim files = MyCompany.Database.ExecuteSql("select path, remark from VoucherItemAttachment order by id")
        Assert.That(files.Rows.Cast(Of DataRow).Select(Function(r) r("remark")), Iz.EqualTo({"Cam Image", "Hand Note"}))
        For Each r As DataRow In files.Rows
            Using b As New Drawing.Bitmap(CStr(r("path")).Replace("\", "/"))
                Assert.That(b.Width, Iz.GreaterThan(0))
                ' The hand note's first stroke, from (10, 10), in the pen's black.
                If CStr(r("remark")) = "Hand Note" Then Assert.That(b.GetPixel(10, 10).ToArgb, Iz.EqualTo(Drawing.Color.Black.ToArgb))
            End Using
        Next
        Assert.That(Ui.Messages, Iz.EqualTo({"Invoice saved."}))
    End Sub
    ''' <summary>
    ''' The invoice's postings: sales per revenue account, tax per tax account, the typed rounding
    ''' to Rounded off, the grand total debited to the customer; debits equal credits and the
    ''' customer's balance follows.
    ''' </summary>
    <Test>
    Public Sub InvoicePostingsBalanceWithTaxAndRounding()
        Dim vat As New account With {.title = "VAT 5%", .code = "vat5", .acctype = AccTypesEnum.TaxesandDuities, .TaxRate = 5, .TaxClassID = 2}
        vat.OpBalPost.FyID = MyCompany.ActiveFY.id
        vat.SendToDB(MyCompany.Database)
        Dim shirt As New item With {.title = "Taxed shirt", .price = 500, .isService = YesNoEnum.No, .taxId = vat.PkId}
        shirt.SendToDB(MyCompany.Database)
        Dim inv = NewInvoice(Customer1)
        AddLine(inv, shirt.PkId, 2)
        AddLine(inv, Alteration, 1)
        Enter(inv.txtRoundedOff, "-1")
        Ui.Click(inv.cmdSave)
        Assert.That(inv.txtSubTotal.Value, Iz.EqualTo(2200D))
        Assert.That(inv.txtTaxAmount.Value, Iz.EqualTo(50D))
        Assert.That(inv.txtGtotal.Value, Iz.EqualTo(2249D))
        Dim posted = MyCompany.Database.ExecuteSql("select AccId, Dr, Cr from VoucherPosting where VcId = 1 order by AccId")
        Assert.That(posted.Rows.Cast(Of DataRow).Select(Function(r) String.Format("{0}:{1}:{2}", r(0), r(1), r(2))),
                    Iz.EqualTo({"1:0:1000", "3:1:0", "4:0:1200", Customer1 & ":2249:0", vat.PkId & ":0:50"}))
        Assert.That(MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, MyCompany.Company.CurrentDate, Customer1), Iz.EqualTo(-2249D))
        Assert.That(CDec(Scalar("select sum(amount) from VoucherPosting where VcId = 1")), Iz.EqualTo(0D))
    End Sub
End Class
