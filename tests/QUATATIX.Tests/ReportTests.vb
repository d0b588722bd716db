Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' The registers, the account book, the receivables, the report templates, the measurement form
''' preview and the dashboard chart, run on vouchers saved through the business objects as the
''' voucher forms save them.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReportTests
    Private Folder As String
    Private Main As frmMain
    Private Customer As account
    Private Rent As account
    Private Day1 As Date

    ''' <summary>
    ''' A first run to the dashboard (in the program's own frmMain, which the forms name as their
    ''' parent), then a customer with an opening debit of 200 and the vouchers: an invoice of 1000 on
    ''' the first day of the year, a receipt of 300 from the customer into cash on the second day,
    ''' rent of 100 paid from cash on the third day, and an invoice of 500 a month after the first.
    ''' </summary>
    <SetUp>
    Public Sub MakeCompanyAndVouchers()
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
        Ui.WhenShown(Of frmFY)(Sub(f) Ui.Click(f.cmdSave))
        ' The reports run from the stored current date, the year's first day, whatever the
        ' computer's date.
        MyCompany.SysConfig(SysConfigEnum.RealTimeCurrentDate).IntVal = 0
        Main = Global.QUATATIX.My.MyProject.Forms.frmMain
        Main.Show()
        Day1 = MyCompany.ActiveFY.FyStartDate

        Customer = NewAccount("Asha", AccTypesEnum.Debtors, AccTypes.GroupNatureEnum.Assets, 200)
        Rent = NewAccount("Rent", AccTypesEnum.IndirectExpenses, AccTypes.GroupNatureEnum.PL, 0)
        SaveInvoice(Day1, 1000)
        SaveVoucher(VoucherEnum.Receipt, Day1.AddDays(1), Customer.PkId, 300, AccountsEnum.Cash)
        SaveVoucher(VoucherEnum.Payment, Day1.AddDays(2), AccountsEnum.Cash, 100, Rent.PkId)
        SaveInvoice(Day1.AddMonths(1), 500)
    End Sub

    <TearDown>
    Public Sub DropCompany()
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot Main).ToList()
            f.Dispose()
        Next
        Main.Hide()
        Main.Dispose()
        MyCompany.Database.DisconnectDatabase()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' An account as frmCustomer and frmAccount save it, with its opening debit dated the day before
    ''' the first year.
    ''' </summary>
    Private Function NewAccount(ByVal title As String, ByVal type As AccTypesEnum, ByVal nature As AccTypes.GroupNatureEnum, ByVal openingDr As Decimal) As account
        Dim a As New account With {.title = title, .code = title, .acctype = type, .GroupNature = nature}
        a.OpBalPost.FyID = MyCompany.FirstFY.id
        a.OpBalPost.VcDate = Day1.AddDays(-1)
        a.OpBalPost.dr = openingDr
        a.SendToDB(MyCompany.Database)
        Return a
    End Function

    ''' <summary>
    ''' An invoice of one sample item as frmInvoice saves it: the voucher, its line, the sales posting
    ''' and the customer's debit.
    ''' </summary>
    Private Sub SaveInvoice(ByVal d As Date, ByVal amount As Decimal)
        Dim vc As New Voucher With {.VcType = VoucherEnum.Invoice, .FyID = MyCompany.Company.ActiveFyID, .UserId = 1,
            .VCNumber = MyCompany.MasterSetup.GetUid(MasterUIDEnum.Invoice, MyCompany.Database), .VcDate = d,
            .DeliveryDate = d.AddDays(7), .TrialDate = d.AddDays(3), .A_AccID = Customer.PkId}
        vc.ItemLines.Add(New VoucherItem With {.ItemId = 1, .UnitId = 1, .isService = 1, .taxId = AccountsEnum.TaxExemptItem,
            .DefaultRevenueAcc = AccountsEnum.Services, .OQnt = 1, .price = amount})
        vc.InvoiceCalcs()
        MyCompany.Database.BeginTransaction()
        vc.SendToDB(MyCompany.Database)
        For Each i As VoucherItem In vc.ItemLines
            i.VcType = vc.VcType : i.VoucherDate = d : i.DeliveryDate = vc.DeliveryDate : i.TrialDate = vc.TrialDate
            i.VoucherId = vc.PkID : i.FyId = vc.FyID
            i.SendToDB(MyCompany.Database)
        Next
        Dim sales As New VoucherPosting With {.AccId = AccountsEnum.Services, .VcId = vc.PkID, .VcType = vc.VcType, .VcDate = d,
            .FyID = vc.FyID, .PostType = PostEnum.Sales, .RefAccID = Customer.PkId, .sr = 1}
        sales.amount = amount
        sales.SendToDB(MyCompany.Database)
        With vc.A_Posting
            .PostType = PostEnum.Debit : .VcType = vc.VcType : .VcId = vc.PkID : .VcDate = d
            .AccId = Customer.PkId : .dr = vc.gtotal : .RefAccID = AccountsEnum.Services
            .SendToDB(MyCompany.Database)
        End With
        MyCompany.Database.CommitTransaction()
        MyCompany.MasterSetup.Item(MasterUIDEnum.Invoice).UpdatePrvKey(MyCompany.Database)
    End Sub

    ''' <summary>
    ''' A receipt or payment as its form saves it: two postings, the first account credited and the
    ''' second debited, each referring to the other.
    ''' </summary>
    Private Sub SaveVoucher(ByVal type As VoucherEnum, ByVal d As Date, ByVal crAcc As Integer, ByVal amount As Decimal, ByVal drAcc As Integer)
        Dim vc As New Voucher With {.VcType = type, .FyID = MyCompany.Company.ActiveFyID, .UserId = 1, .VCNumber = type.ToString & d.Day, .VcDate = d}
        Dim cr As New VoucherPosting With {.sr = 1, .AccId = crAcc, .AmtType = AmountEnum.Cr}
        cr.TmpAmt = amount
        Dim dr As New VoucherPosting With {.sr = 2, .AccId = drAcc, .AmtType = AmountEnum.Dr}
        dr.TmpAmt = amount
        vc.SundryPostings.Add(cr)
        vc.SundryPostings.Add(dr)
        vc.A_AccID = crAcc
        vc.gtotal = vc.SundryPostingsDebitCount
        MyCompany.Database.BeginTransaction()
        vc.SendToDB(MyCompany.Database)
        For Each p As VoucherPosting In vc.SundryPostings
            p.RefAccID = If(p.sr = 1, drAcc, crAcc)
            p.VcId = vc.PkID : p.VcType = vc.VcType : p.VcDate = d : p.FyID = CInt(vc.FyID)
            p.PostType = If(type = VoucherEnum.Payment, PostEnum.Payment, PostEnum.VCPostSundry)
            p.SendToDB(MyCompany.Database)
        Next
        MyCompany.Database.CommitTransaction()
    End Sub

    ''' <summary>
    ''' Makes row the grid's current row and raises the event a user's key press or double-click
    ''' raises there.
    ''' </summary>
    Private Shared Sub OnRow(ByVal grid As DataGridView, ByVal row As Integer, ByVal handler As String, ByVal e As EventArgs)
        grid.CurrentCell = grid.Rows(row).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Ui.Raise(grid, handler, e)
    End Sub

    Private Shared Sub DoubleClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        OnRow(grid, row, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
    End Sub

    Private Shared Function Preview(ByVal title As String) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Report preview - " & title)
    End Function

    <Test>
    Public Sub VoucherRegisterListsTheMonthAndOpensAVoucher()
        Dim f As New frmVoucherRegister
        Ui.WhenShown(Of frmConfigVoucherRegister)(
            Sub(c)
                c.txtReportPeriod.SelectedValue = CInt(ReportPeriodEnum.Monthly)
                c.txtEndDate.Value = Day1.AddDays(-1)
                Ui.Click(c.GbButton1)
                c.txtReportPeriod.SelectedValue = CInt(ReportPeriodEnum.FinancialYear)
                c.txtReportPeriod.SelectedValue = CInt(ReportPeriodEnum.Monthly)
                Ui.Click(c.GbButton1)
            End Sub)
        f.ShowReport(Main)
        Assert.That(Ui.Messages, Iz.EqualTo({"The period must not end before it starts!"}))

        Dim g As DataGridView = f.dgRecords.Grid
        Assert.That(g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("VCNumber").Value), Iz.EqualTo({"INV00001", "Receipt2", "Payment3"}))
        Assert.That(g.Rows.Cast(Of DataGridViewRow).Sum(Function(r) CDec(r.Cells("gtotal").Value)), Iz.EqualTo(1400D))

        DoubleClickRow(g, 1)
        Assert.That(Main.MdiChildren.OfType(Of frmReceipt).Single().txtReceiptNum.Text, Iz.EqualTo("Receipt2"))
    End Sub

    <Test>
    Public Sub SalesRegisterTotalsTheYearOpensAnInvoiceAndPrints()
        Dim f As New frmSalesRegister
        Ui.WhenShown(Of frmConfigSalesRegister)(
            Sub(c)
                c.txtReportPeriod.SelectedValue = CInt(ReportPeriodEnum.FinancialYear)
                Ui.Click(c.GbButton1)
            End Sub)
        f.ShowReport(Main)

        Assert.That(f.dgRecords.Grid.Rows.Count, Iz.EqualTo(2))
        Assert.That(f.dgRecords.SummaryCell(0, 8).Text, Iz.EqualTo("1500"))
        Assert.That(f.dgRecords.SummaryCell(0, 8).Visible, Iz.True)

        DoubleClickRow(f.dgRecords.Grid, 1)
        Assert.That(Main.MdiChildren.OfType(Of frmInvoice).Single().txtInvNum.Text, Iz.EqualTo("INV00002"))

        Ui.Click(f.GbButton2)
        Assert.That(Preview("Sales Register"), Iz.Not.Null)
    End Sub

    <Test>
    Public Sub CashRegisterShowsOpeningPostingsClosingAndPrints()
        ' As the dashboard's Cash Register shortcut opens it, for the month of the first vouchers.
        Dim f As New frmAccountBook
        f.OpenAccountByID(AccountsEnum.Cash, Global.QUATATIX.My.MyProject.Forms.frmDashboard.pLinker.AddChild(f), ReportPeriodEnum.Monthly)

        Assert.That(f.dgRecords.Grid.Rows.Count, Iz.EqualTo(2))
        Dim cells = Function(r As Integer) {f.dgRecords.SummaryCell(r, 4).Tag, f.dgRecords.SummaryCell(r, 5).Tag}
        Assert.That(cells(0), Iz.EqualTo({0D, 0D}))
        Assert.That(cells(1), Iz.EqualTo({300D, 100D}))
        Assert.That(cells(2), Iz.EqualTo({200D, 0D}))

        Ui.Click(f.cmdPrint)
        Assert.That(Preview("Account Book"), Iz.Not.Null)
    End Sub

    <Test>
    Public Sub AccountBookAsksForAnAccountAndCarriesTheOpeningBalance()
        Dim f As New frmAccountBook
        Ui.WhenShown(Of frmConfigAccountBook)(
            Sub(c)
                Ui.Click(c.cmdOk)
                c.txtReportPeriod.SelectedValue = CInt(ReportPeriodEnum.Quarter2)
                ' The account as a user's click on its row in the list picks it.
                c.txtAccount.Value = Customer.PkId
                GetType(gbDgvCombo).GetMethod("PickRow", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c.txtAccount, {c.txtAccount.SelectedItem})
                Ui.Click(c.cmdOk)
            End Sub)
        f.ShowReport(Main)
        Assert.That(Ui.Messages, Iz.EqualTo({"Please select Account!"}))

        ' Quarter 2 holds no posting of the customer: both balances are the 1400 Dr of before.
        Assert.That(f.lblAccount.Text, Iz.EqualTo("Asha"))
        Assert.That(f.dgRecords.Grid.Rows.Count, Iz.EqualTo(0))
        Assert.That(f.dgRecords.SummaryCell(0, 4).Tag, Iz.EqualTo(1400D))
        Assert.That(f.dgRecords.SummaryCell(2, 4).Tag, Iz.EqualTo(1400D))

        ' Rent, a profit and loss account, was paid 100 in quarter 1: quarter 2 opens and closes
        ' on that 100 Dr.
        Dim r As New frmAccountBook
        r.OpenAccountByID(Rent.PkId, Global.QUATATIX.My.MyProject.Forms.frmDashboard.pLinker.AddChild(r), ReportPeriodEnum.Quarter2)
        Assert.That({r.dgRecords.SummaryCell(0, 4).Tag, r.dgRecords.SummaryCell(2, 4).Tag}, Iz.EqualTo({100D, 100D}))
    End Sub

    <Test>
    Public Sub ReceivablesListTheCustomersBalanceAsOnTheChosenDate()
        Dim f As New frmReceivables
        Ui.WhenShown(Of frmConfigReceivables)(
            Sub(c)
                c.txtEndDate.Value = Day1.AddDays(1)
                Ui.Click(c.GbButton1)
            End Sub)
        f.ShowReport()

        Assert.That(f.dgRecords.Rows.Count, Iz.EqualTo(1))
        Assert.That(f.dgRecords.Rows(0).Cells("Particular").Value, Iz.EqualTo("Asha"))
        Assert.That(CDec(f.dgRecords.Rows(0).Cells("Amount").Value), Iz.EqualTo(-900D))
        Assert.That(f.dgRecords.Columns("PkID").Visible, Iz.False)

        OnRow(f.dgRecords, 0, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.That(Main.MdiChildren.OfType(Of frmAccountBook).Single().lblAccount.Text, Iz.EqualTo("Asha"))

        Ui.Click(f.cmdPrint)
        Assert.That(Preview("Receivables"), Iz.Not.Null)
    End Sub

    <Test>
    Public Sub MeasurementFormPreviewListsItsQuestions()
        Dim questions As New List(Of String)
        Ui.WhenShown(Of frmPreview)(
            Sub(p)
                questions.AddRange(p.dgRecords.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ques").Value)))
                Ui.Click(p.GbButton1)
            End Sub)
        Dim f As New frmPreview
        f.ShowPreview(1)
        Assert.That(questions, Iz.EqualTo(MyCompany.Database.MeasurementFormPreviewData(1).Rows.Cast(Of DataRow).Select(Function(r) r("ques"))))
        Assert.That(questions, Iz.Not.Empty)
        Assert.That(f.IsDisposed, Iz.True)
    End Sub

    <Test>
    Public Sub DashboardChartsSalesByMonthAndYearAndCountsBookings()
        Dim dash As frmDashboard = Global.QUATATIX.My.MyProject.Forms.frmDashboard
        dash.BuildHighlights()
        Assert.That(dash.pnlHighlights.Controls.Cast(Of Control).Select(Function(c) c.Text), Has.Member("New bookings : 1"))

        Dim chart = dash.SalesChart1
        Dim monthly = CType(chart.Datasource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("Month") & "=" & CDec(r("TotalSales")))
        Assert.That(monthly, Iz.EqualTo({Day1.ToString("MM") & "=1000", Day1.AddMonths(1).ToString("MM") & "=500"}))
        chart.txtReportType.SelectedIndex = SalesChart.ReportEnum.YearlyStats
        Dim yearly As DataRow = CType(chart.Datasource, DataTable).Rows(0)
        Assert.That(yearly("BookName"), Iz.EqualTo(MyCompany.ActiveFY.BookName))
        Assert.That(CDec(yearly("TotalSales")), Iz.EqualTo(1500D))
        chart.txtReportType.SelectedIndex = SalesChart.ReportEnum.MonthlyStats
    End Sub

    <Test>
    Public Sub ReportPeriodsRunFromTheCompanyDateAndTheYear()
        Dim r As New gbReport(MyCompany)
        Assert.That({r.StartDate, r.EndDate}, Iz.EqualTo({Day1, Day1}))
        r.StartDate = Day1.AddDays(20)
        r.ReportPeriod = ReportPeriodEnum.Monthly
        Assert.That({r.StartDate, r.EndDate}, Iz.EqualTo({Day1, Day1.AddMonths(1).AddDays(-1)}))
        r.ReportPeriod = ReportPeriodEnum.Quarter2
        Assert.That({r.StartDate, r.EndDate}, Iz.EqualTo({Day1.AddMonths(3), Day1.AddMonths(6).AddDays(-1)}))
        r.ReportPeriod = ReportPeriodEnum.Quarter4
        Assert.That({r.StartDate, r.EndDate}, Iz.EqualTo({Day1.AddMonths(9), Day1.AddMonths(12).AddDays(-1)}))
        r.ReportPeriod = ReportPeriodEnum.FinancialYear
        Assert.That({r.StartDate, r.EndDate}, Iz.EqualTo({MyCompany.ActiveFY.FyStartDate, MyCompany.ActiveFY.FyEndDate}))
        ' Made from the year alone, a report has no company date and takes the system date.
        r = New gbReport(MyCompany.ActiveFY)
        r.SetDefault()
        Assert.That({r.StartDate, r.EndDate}, Iz.EqualTo({Today, Today}))
    End Sub

    <Test>
    Public Sub PeriodSumsAndBalancesCountTheOpeningAndEachDayOnce()
        Dim db As gbDatabase = MyCompany.Database
        ' A register period takes both its days; a period ending before it starts lists nothing.
        Assert.That(db.VoucherRegisterRpt(Day1, Day1.AddDays(1), MyCompany.Company, 0).Rows.Count, Iz.EqualTo(2))
        Assert.That(db.VoucherRegisterRpt(Day1, Day1.AddMonths(1), MyCompany.Company, VoucherEnum.Sales).Rows.Count, Iz.EqualTo(2))
        Assert.That(db.VoucherRegisterRpt(Day1.AddDays(1), Day1, MyCompany.Company, 0).Rows.Count, Iz.EqualTo(0))
        Assert.That(db.InvoicesSelectRptSalesRegister(Day1, Day1.AddMonths(1).AddDays(-1), MyCompany.Company).Compute("Sum(gtotal)", ""), Iz.EqualTo(1000D))

        ' A balance is the sum of the postings in its period, the opening posting included.
        Assert.That(db.VoucherPostingAccBalByAccID(SysOpBalDate, Day1.AddDays(-1), Customer.PkId), Iz.EqualTo(-200D))
        Assert.That(db.VoucherPostingAccBalByAccID(SysOpBalDate, Day1, Customer.PkId), Iz.EqualTo(-1200D))
        Assert.That(db.VoucherPostingAccBalByAccID(Day1, Day1.AddMonths(2), AccountsEnum.Cash), Iz.EqualTo(-200D))
        Assert.That(db.VoucherPostingAccBalByAccID(Day1, Day1.AddMonths(2), Rent.PkId), Iz.EqualTo(-100D))

        ' Receivables hold the debtors only, each with its balance as on the date.
        Dim asOn = Function(d As Date) db.ReceivablesAsOn(SysOpBalDate, d).Rows.Cast(Of DataRow).Select(Function(r) r("Particular") & "=" & CDec(r("Amount")))
        Assert.That(asOn(Day1.AddDays(-1)), Iz.EqualTo({"Asha=-200"}))
        Assert.That(asOn(MyCompany.ActiveFY.FyEndDate), Iz.EqualTo({"Asha=-1400"}))
    End Sub

    <Test>
    Public Sub EachTemplateTheFormsLoadIsShippedWithItsFormGuid()
        Dim configs As gbLocalConfiguration() = {New InvoiceConfiguration, New ReceiptConfiguration, New PaymentConfiguration,
            New JournalConfiguration, New PayrollConfiguration, New AccountBookConfiguration, New JobRegisterConfiguration}
        For Each c As Object In configs
            Dim r As New Stimulsoft.Report.StiReport
            r.Load(c.ReportPath)
            Assert.That(r("FormGuid"), Iz.EqualTo(c.FormGUID), CStr(c.ReportPath))
        Next
        For Each name As String In {"REV001", "ALT001", "ALTB01", "ALTB02", "SLR001"}
            Assert.DoesNotThrow(Sub() Call New Stimulsoft.Report.StiReport().Load("Default\Reports\" & name & ".mrt"), name)
        Next
    End Sub
End Class
