Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The masters as a user keeps them after a first run: each opens from the dashboard or the main
''' window, refuses what its code checks, saves to the database and shows in its list.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MastersTests
    ''' <summary>
    ''' Folder that Ui.NewFolder gives each test; the tests write their logo and CSV files into it,
    ''' and TearDown deletes it with everything under it.
    ''' </summary>
    Private Folder As String
    Private Main As frmMain
    ''' <summary>
    ''' The dashboard, found by form name among the open forms once the main window is shown;
    ''' Shortcut and the mnu menu clicks go through it.
    ''' </summary>
    Private Dash As frmDashboard
    ''' <summary>
    ''' Country, culture, symbol, currency, fraction and date format the first-run company form showed.
    ''' </summary>
    Private FirstCompany As String

    ''' <summary>
    ''' Registers the answer for each first-run form in the order the forms come up (restore,
    ''' company, financial year), and only then shows the main window, so the company and its first
    ''' year exist before any test runs.
    ''' </summary>
    <SetUp>
    Public Sub StartCompany()
        Folder = Ui.NewFolder()
        Ui.AnswerMessages()
        ' On the restore form the new-company link is clicked, so the run always starts with a
        ' blank company in the test's own folder rather than a restored one.
        Ui.WhenShown(Of frmRestore)(Sub(f) Ui.Click(f.lblNew))
        OpenCompany(Folder)
        Ui.WhenShown(Of frmCompany)(
            Sub(f)
                ' Captures the defaults before anything is changed, joined with "|" so a single
                ' equality check covers all six; only the symbol is trimmed, the rest are taken as
                ' shown.
                FirstCompany = String.Join("|", f.txtCountry.Text, f.txtCulture.SelectedValue, f.txtCurrencySymbol.Text.Trim,
                    f.txtCurrencyFormalName.Text, f.txtcurrencyDecimalPortion.Text, f.txtDateFormat.Text)
                f.txtTitle.Text = "Stitch Well"
                ' The company is saved with en-GB, so tests that depend on India's culture must
                ' set it back themselves, as the date test does.
                f.txtCulture.SelectedValue = "en-GB"
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.WhenShown(Of frmFY)(Sub(f) Ui.Click(f.cmdSave))
        ' The program's own main window, which the forms take as their MDI parent.
        Main = Global.QUATATIX.My.MyProject.Forms.frmMain
        ' Shown before the dashboard is looked up; if no form named frmDashboard is open, the
        ' lookup gives Nothing and Dash stays empty.
        Main.Show()
        Dash = CType(Application.OpenForms("frmDashboard"), frmDashboard)
        ' Cleared after the first-run forms, so each test's checks on Ui.Messages see only the
        ' messages its own steps raised.
        Ui.Messages.Clear()
    End Sub

    ''' <summary>
    ''' Disposes every open form except the main window, collecting them with ToList first because
    ''' disposing a form changes Application.OpenForms while it is being walked; the main window
    ''' goes last, then the database is disconnected so its files are no longer in use when the
    ''' folder is deleted.
    ''' </summary>
    <TearDown>
    Public Sub CloseCompany()
        ' The next test or fixture gets a fresh main window, which reads its company on Load.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot Main).ToList()
            f.Dispose()
        Next
        Main.Hide()
        Main.Dispose()
        MyCompany.Database.DisconnectDatabase()
        ' Recursive delete: the database, the Assets logos and any files a test wrote all go with
        ' the folder.
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Double-clicks the dashboard shortcut with this tag.
    ''' </summary>
    Private Sub Shortcut(ByVal Tag As String)
        ' Calls the dashboard's non-public double-click handler by reflection with one argument, a
        ' ListViewItem whose text and Tag are both the shortcut tag; if the handler is renamed,
        ' GetMethod gives Nothing and the call fails with a NullReferenceException.
        GetType(frmDashboard).GetMethod("Shortcuts1_ShortcutDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).
            Invoke(Dash, {New ListViewItem(Tag) With {.Tag = Tag}})
    End Sub

    ''' <summary>
    ''' Takes the last form of type T among the main window's MDI children, or Nothing when none is
    ''' open, in which case the caller's next member access throws.
    ''' </summary>
    Private Function Child(Of T As Form)() As T
        Return Main.MdiChildren.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>
    ''' Raises LinkClicked through LinkLabel's protected OnLinkClicked with the label's first link,
    ''' so the label must have at least one link or Links(0) throws.
    ''' </summary>
    Private Sub ClickLink(ByVal l As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).
            Invoke(l, {New LinkLabelLinkClickedEventArgs(l.Links(0))})
    End Sub

    ''' <summary>
    ''' Types into a number or date box and leaves it, which is when it takes the value.
    ''' </summary>
    Private Sub Enter(ByVal Box As gbTextBox, ByVal Typed As String)
        ' A key-down comes first, then the text, then Validating: the order in which a user's
        ' typing reaches the box.
        Ui.Raise(Box, "OnKeyDown", New KeyEventArgs(Keys.D1))
        Box.Text = Typed
        ' Validating is raised through Control's protected OnValidating with a fresh
        ' CancelEventArgs; its Cancel flag is never read, so a refused value does not fail this
        ' helper.
        GetType(Control).GetMethod("OnValidating", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Box, {New CancelEventArgs})
    End Sub

    ''' <summary>
    ''' Picks this file in the next showing of the file dialog (Mono's own dialog form).
    ''' </summary>
    Private Sub AnswerFile(ByVal Dlg As FileDialog, ByVal Name As String)
        ' Reads private FileDialog fields by name; under a runtime whose dialog lacks a field of
        ' that name, GetField gives Nothing and GetValue throws.
        Dim Field = Function(f As String) GetType(FileDialog).GetField(f, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Dlg)
        ' The dialog is modal, so the click that opens it does not return until it closes; a
        ' Windows Forms timer, polling every 50 ms on the UI thread while the dialog runs its own
        ' message loop, answers it from inside. It must be started before that click.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick,
            Sub()
                Dim f = CType(Field("form"), Form)
                ' Waits until the dialog's form exists and is visible; the timer is stopped and
                ' disposed before acting, so the answer is given only once.
                If f Is Nothing OrElse Not f.Visible Then Exit Sub
                tmr.Stop()
                tmr.Dispose()
                ' The full path goes into the file-name box, and pressing the open/save button
                ' accepts it as a user would.
                CType(Field("fileNameComboBox"), ComboBox).Text = Name
                CType(Field("openSaveButton"), Button).PerformClick()
            End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Reads the "title" cell of every row in display order, so a grid filtered by its search box
    ''' gives only the matching titles; the grid needs a column named "title", and a DBNull cell
    ''' makes CStr throw.
    ''' </summary>
    Private Function Titles(ByVal Grid As DataGridView) As String()
        Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("title").Value)).ToArray
    End Function

    Private Function Scalar(ByVal Sql As String) As Object
        ' First column of the first row; a query returning no rows throws here, so it suits only
        ' queries such as count(*) or one known record.
        Return MyCompany.Database.ExecuteSql(Sql).Rows(0)(0)
    End Function

    <Test>
    Public Sub NewCompanyTakesItsCountrysCurrencyAndFormats()
        ' Expects the first-run defaults that come from India and en-IN, as recorded in
        ' FirstCompany before SetUp changed the culture.
        Assert.That(FirstCompany, Iz.EqualTo("India|en-IN|₹|Rupee|Paisa|dd-MM-yyyy"))
    End Sub

    <Test>
    Public Sub CompanyIsEditedWithItsLogo()
        ' A 200×200 PNG in the test folder, picked through the file dialog as the new logo.
        Dim png = Path.Combine(Folder, "logo.png")
        Using b As New Drawing.Bitmap(200, 200)
            b.Save(png, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim Symbol As String = Nothing
        ' Currency names and symbol that differ from the country's and culture's own stay as saved.
        MyCompany.Database.ExecuteSql("update company set currencySymbol='Rs', currencyFormalName='Rupees', currencyDecimalPortion='Paise'")
        Ui.WhenShown(Of frmCompany)(
            Sub(f)
                Symbol = String.Join("|", f.txtCurrencySymbol.Text, f.txtCurrencyFormalName.Text, f.txtcurrencyDecimalPortion.Text)
                ' Both answers are set up before the link is clicked: AnswerFile waits for the
                ' dialog the link opens.
                AnswerFile(f.DlgOpen, png)
                ClickLink(f.LinkLabel1)
                ' A blank title is saved first so the refusal message is raised, then a real title
                ' is saved; exactly one message must appear.
                f.txtTitle.Text = ""
                Ui.Click(f.cmdSave)
                f.txtTitle.Text = "Stitch Better"
                Ui.Click(f.cmdSave)
            End Sub)
        ' Opens the company form from the dashboard; the handler registered above runs once the
        ' form is shown.
        Shortcut("master_company")
        Assert.That(Symbol, Iz.EqualTo("Rs|Rupees|Paise"))
        Assert.That(Ui.Messages, Iz.EqualTo({"Company title is required!"}))
        Assert.That(MyCompany.Company.Title, Iz.EqualTo("Stitch Better"))
        Assert.That(Dash.CompanyInfo1.CompanyTitle, Iz.EqualTo("Stitch Better"))
        Assert.That(Dash.CompanyInfo1.CompanyLogo, Iz.Not.Null)
        Assert.That(Directory.GetFiles(Path.Combine(Folder, "Quatatix Data", "Assets"), "CMPLOGO*.JPG").Length, Iz.EqualTo(3))
    End Sub

    <Test>
    Public Sub CountryIsAddedFromTheCompanyForm()
        Dim Listed As String = Nothing
        Ui.WhenShown(Of frmCompany)(
            Sub(f)
                ' Registered before the link opens the country form; the empty first OK must be
                ' refused before the named one is accepted.
                Ui.WhenShown(Of frmCountry)(
                    Sub(c)
                        Ui.Click(c.OK_Button)
                        c.txtTitle.Text = "Sri Lanka"
                        Ui.Click(c.OK_Button)
                    End Sub)
                ClickLink(f.lnkAddCnt)
                ' Counts the rows titled Sri Lanka in the country combo's DataTable, so a value of
                ' 1 shows the list was refreshed once and with no duplicate; the country and
                ' currency texts show the earlier choice survived the refresh.
                Listed = String.Join("|", CType(f.txtCountry.DataSource, DataTable).Select("title='Sri Lanka'").Length, f.txtCountry.Text, f.txtCurrencyFormalName.Text)
                ' Cancelled, so the company itself is not saved; the new country row must already
                ' be in the database from the country form alone.
                Ui.Click(f.cmdCancel)
            End Sub)
        Shortcut("master_company")
        ' The list has the new country, and the chosen country and its currency stay.
        Assert.That(Listed, Iz.EqualTo("1|India|Rupee"))
        Assert.That(Ui.Messages, Iz.EqualTo({"Country name is required!"}))
        Assert.That(Scalar("select count(*) from country where title='Sri Lanka'"), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub YearIsAddedEditedAndSelected()
        Dim Listed As String = Nothing
        Dim Earliest As Date
        Ui.WhenShown(Of frmViewFy)(
            Sub(f)
                Ui.WhenShown(Of frmFY)(
                    Sub(y)
                        ' Read from the new-year form before it is saved, to check below that its
                        ' earliest allowed start equals where the new year begins.
                        Earliest = y.txtStartDate.MinDate
                        Ui.Click(y.cmdSave)
                    End Sub)
                Ui.Click(f.cmdAdd)
                ' Row 1 is the year just added, below the first-run year in row 0; the next
                ' handler renames it.
                f.dgRecords.CurrentCell = f.dgRecords.Rows(1).Cells(0)
                Ui.WhenShown(Of frmFY)(
                    Sub(y)
                        y.txtBookName.Text = "Second year"
                        Ui.Click(y.cmdSave)
                    End Sub)
                ' The handler registered just before this click renames the selected year to
                ' "Second year".
                Ui.Click(f.GbButton1)
                Listed = String.Join("|", f.dgRecords.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("BookName").Value))
                Ui.Click(f.cmdSelect)
            End Sub)
        Main.lblFY.PerformClick()
        ' The first year's book name is built from its start and end years; for a year from 1
        ' April 2026 to 31 March 2027 it would read "FY : 2026-2027".
        Assert.That(Listed, Iz.EqualTo("FY : " & MyCompany.FirstFY.FyStartDate.Year & "-" & MyCompany.FirstFY.FyEndDate.Year & "|Second year"))
        ' The new year starts the day after the first one ends, not earlier, and becomes the active year.
        Assert.That(MyCompany.ActiveFY.FyStartDate, Iz.EqualTo(MyCompany.FirstFY.FyEndDate.AddDays(1)))
        Assert.That(Earliest, Iz.EqualTo(MyCompany.ActiveFY.FyStartDate))
        ' Selecting a year also moves the company's current date to that year's start.
        Assert.That(MyCompany.Company.CurrentDate, Iz.EqualTo(MyCompany.ActiveFY.FyStartDate))
        Assert.That(Main.lblFY.Text, Iz.EqualTo("Financial Year : Second year"))
    End Sub

    <Test>
    Public Sub YearPeriodRules()
        Dim fy As New FinancialYear With {.FyStartDate = New Date(2026, 4, 1)}
        ' With only a start given, the end falls one day short of a year later: 1 April 2026 gives
        ' 31 March 2027.
        Assert.That(fy.FyEndDate, Iz.EqualTo(New Date(2027, 3, 31)))
        ' A full one-year period passes Validate without an exception.
        fy.Validate()
        fy.FyStartDate = New Date(2014, 4, 1)
        Dim ex = Assert.Throws(Of gbException)(Sub() fy.Validate())
        ' The reason for the refusal travels in the exception's HResult as the gbError value.
        Assert.That(ex.HResult, Iz.EqualTo(CInt(gbError.FyPeriodShortYears)))
        fy.FyStartDate = New Date(2026, 4, 1)
        ' An end before the start is refused under the other gbError code.
        fy.FyEndDate = New Date(2026, 3, 1)
        ex = Assert.Throws(Of gbException)(Sub() fy.Validate())
        Assert.That(ex.HResult, Iz.EqualTo(CInt(gbError.FyPeriodLessThenOneYear)))
    End Sub

    <Test>
    Public Sub CurrentDateIsChangedWithinTheYear()
        ' In India's culture, the new company's default, the week starts on Sunday.
        MyCompany.Company.Culture = "en-IN"
        ' Written to the database so that what the forms read back matches the culture set here.
        MyCompany.Company.SendToDB(MyCompany.Database)
        ' Ten days into the active year, e.g. a year starting 1 April gives 11 April.
        Dim NewDate = MyCompany.ActiveFY.FyStartDate.AddDays(10)
        Dim MaxDate As Date
        Ui.WhenShown(Of frmChangeDate)(
            Sub(f)
                ' Read before the value is changed: the picker's latest allowed date must be the
                ' active year's end.
                MaxDate = f.txtCurrentDate.MaxDate
                f.txtCurrentDate.Value = NewDate
                Ui.Click(f.cmdSave)
            End Sub)
        Main.ChangeDateToolStripMenuItem.PerformClick()
        Assert.That(MaxDate, Iz.EqualTo(MyCompany.ActiveFY.FyEndDate))
        ' A fresh company object read back from the database, so the check proves the date was
        ' saved and not only changed in memory.
        Dim c As New company
        MyCompany.Database.CompanySelect(c)
        Assert.That(c.CurrentDate, Iz.EqualTo(NewDate))
        Assert.That(Main.lblCurrentDate.Text, Iz.EqualTo("Current Date : " & NewDate.ToString("dd/MM/yyyy, dddd")))
        ' The next dialog still waits for its user.
        Dim Shown As Boolean
        Ui.WhenShown(Of frmViewFy)(
            Sub(f)
                Shown = True
                Ui.Click(f.cmdCancel)
            End Sub)
        Main.lblFY.PerformClick()
        Assert.That(Shown, Iz.True)
    End Sub

    <Test>
    Public Sub AccountsAreAddedAndEdited()
        Shortcut("master_accounts")
        Dim v = Child(Of frmViewAccounts)()
        ' Baseline row count, so the checks below count only the rows this test adds.
        Dim Count = v.dgRecords.Rows.Count
        Ui.Click(v.cmdNew)
        Dim a = Child(Of frmAccount)()
        ' Layout check: the Save button must lie fully inside the form's client area.
        Assert.That(a.cmdSave.Bottom, Iz.LessThanOrEqualTo(a.ClientSize.Height))
        a.txtTitle.Text = "Rent"
        a.txtType.SelectedValue = 15
        Enter(a.txtOpeningBalance, "1500")
        Ui.Click(a.cmdSave)
        Assert.That(v.dgRecords.Rows.Count, Iz.EqualTo(Count + 1))

        Ui.Click(v.cmdNew)
        a = Child(Of frmAccount)()
        a.txtTitle.Text = "Rent"
        a.txtType.SelectedValue = 15
        ' Same title as the first account, so the code formed from it clashes and the save is
        ' refused with the unique-code message.
        Ui.Click(a.cmdSave)
        Assert.That(Ui.Messages, Iz.EqualTo({"Account Code must've a unique value!"}))
        a.txtTitle.Text = "Office Rent"
        ' Clearing the code lets a new one be formed from the new title; the edit below reads
        ' "Office Rent" back as "officerent".
        a.txtAccCode.Text = ""
        Ui.Click(a.cmdSave)
        Assert.That(v.dgRecords.Rows.Count, Iz.EqualTo(Count + 2))

        ' The search narrows the list, so Edit opens the Office Rent account.
        v.txtSearch.Text = "Office"
        Ui.Click(v.cmdEdit)
        a = Child(Of frmAccount)()
        Assert.That(a.txtAccCode.Text, Iz.EqualTo("officerent"))
        a.txtTitle.Text = "Shop Rent"
        Enter(a.txtOpeningBalance, "200")
        Ui.Click(a.cmdSave)
        v.txtSearch.Text = ""
        Assert.That(Titles(v.dgRecords), Has.Member("Shop Rent").And.Member("Rent").And.No.Member("Office Rent"))
        ' The 200 entered is posted as -200, the sign the opening-balance test gives a debit.
        Assert.That(Scalar("select p.amount from account a join VoucherPosting p on p.AccId=a.PkID where a.code='officerent'"), Iz.EqualTo(-200))

        ' A bank account keeps the bank details of its form, given and edited.
        Ui.Click(a.cmdCancel)
        Ui.Click(v.cmdNew)
        a = Child(Of frmAccount)()
        a.txtTitle.Text = "HDFC Bank Current AC"
        ' This type shows the bank-details group; the three bank fields are saved with the account
        ' and read back on edit.
        a.txtType.SelectedValue = 19
        Assert.That(a.grpBankDetails.Visible, Iz.True)
        a.txtBankName.Text = "HDFC Bank"
        a.txtBankAccNum.Text = "50100123"
        a.txtBankCode.Text = "HDFC0000240"
        Ui.Click(a.cmdSave)
        v.txtSearch.Text = "HDFC"
        Ui.Click(v.cmdEdit)
        a = Child(Of frmAccount)()
        Assert.That({a.txtBankName.Text, a.txtBankAccNum.Text, a.txtBankCode.Text}, Iz.EqualTo({"HDFC Bank", "50100123", "HDFC0000240"}))
        a.txtBankAccNum.Text = "50100999"
        Ui.Click(a.cmdSave)
        Assert.That(MyCompany.Database.ExecuteSql("select BankName, BankAccountNumber, BankCode from account where code='hdfcbankcurrentac'").Rows(0).ItemArray,
                    Iz.EqualTo({"HDFC Bank", "50100999", "HDFC0000240"}))
    End Sub

    <Test>
    Public Sub OpeningBalanceIsPostedOnceBeforeTheFirstYear()
        Dim acc As New account With {.title = "Loan", .code = "loan", .acctype = AccTypesEnum.CurrentLiabilities}
        ' The opening balance posting belongs to the first year but is dated the day before it
        ' starts.
        acc.OpBalPost.FyID = MyCompany.FirstFY.id
        acc.OpBalPost.VcDate = MyCompany.FirstFY.FyStartDate.AddDays(-1)
        acc.OpBalPost.AmtType = AmountEnum.Cr
        ' A credit of 900 is stored as +900; after it is turned into a debit the same posting
        ' holds -900.
        acc.OpBalPost.TmpAmt = 900
        acc.SendToDB(MyCompany.Database)

        ' A new object holding only the key is filled from the database, so what follows checks
        ' the stored values.
        Dim back As New account With {.PkId = acc.PkId}
        back.Load(MyCompany.Database)
        Assert.That(back.OpBalPost.amount, Iz.EqualTo(900))
        Assert.That(back.OpBalPost.VcType, Iz.EqualTo(VoucherEnum.OpeningBalance))
        Assert.That(back.OpBalPost.VcDate, Iz.EqualTo(MyCompany.FirstFY.FyStartDate.AddDays(-1)))
        ' A loaded account is updated, its posting with it: the debit replaces the credit.
        back.OpBalPost.AmtType = AmountEnum.Dr
        back.SendToDB(MyCompany.Database)
        Dim Rows = MyCompany.Database.ExecuteSql("select amount from VoucherPosting where AccId=" & acc.PkId)
        ' Still one posting after the update, so saving a loaded account replaces its posting
        ' rather than adding a second.
        Assert.That(Rows.Rows.Count, Iz.EqualTo(1))
        Assert.That(Rows.Rows(0)(0), Iz.EqualTo(-900))
    End Sub

    <Test>
    Public Sub CustomersAreAddedAndEdited()
        Shortcut("master_customers")
        Dim v = Child(Of frmViewCustomer)()
        Ui.Click(v.cmdNew)
        Dim c = Child(Of frmCustomer)()
        Ui.Click(c.cmdSave)
        Assert.That(Ui.Messages, Iz.EqualTo({"Customer title is required!"}))
        c.txtTitle.Text = "Asha Rao"
        c.txtMobile.Text = "98450"
        ' Typed day first: "12/05/1990" is read back as 12 May 1990.
        Enter(c.txtDOB, "12/05/1990")
        Enter(c.txtOpeningBalance, "250")
        Ui.Click(c.cmdSave)
        ' "Save" opens the blank form for the next customer in front.
        c = Child(Of frmCustomer)()
        Assert.That(Main.ActiveMdiChild, Iz.SameAs(c))
        ' The second customer's code follows the first one's; the import test gives the first
        ' customer C00001.
        Assert.That(c.txtAccCode.Text, Iz.EqualTo("C00002"))
        c.txtTitle.Text = "Bina Das"
        Ui.Click(c.cmdSave)
        Assert.That(Titles(v.dgRecords), Iz.EqualTo({"Asha Rao", "Bina Das"}))

        v.txtSearch.Text = "Asha"
        Ui.Click(v.cmdEdit)
        c = Child(Of frmCustomer)()
        Assert.That(c.txtOpeningBalance.Value, Iz.EqualTo(250))
        Assert.That(c.txtDOB.Value, Iz.EqualTo(New Date(1990, 5, 12)))
        c.txtTitle.Text = "Asha R. Rao"
        ' An emptied date box stores a null birth date, not an empty or default date.
        Enter(c.txtDOB, "")
        Ui.Click(c.cmdSave)
        Assert.That(Scalar("select count(*) from account where dob is null and title='Asha R. Rao'"), Iz.EqualTo(1))
        v.txtSearch.Text = ""
        Assert.That(Titles(v.dgRecords), Iz.EqualTo({"Asha R. Rao", "Bina Das"}))

        ' The panel an invoice shows for the customer, from the rows it lists them with.
        Dim Info As New CustInfo(MyCompany.Database.CustomersSelect().DefaultView(0), -250)
        Assert.That(Info.txtName.Text, Does.EndWith("Asha R. Rao"))
        Assert.That(Info.txtMobile.Text, Iz.EqualTo("98450"))
        Assert.That(Info.txtBalance.Text, Does.Contain("250").And.Contain("Dr."))
    End Sub

    <Test>
    Public Sub ItemsAreAddedWithTheirProcesses()
        Shortcut("master_items")
        Dim v = Child(Of frmViewItems)()
        Dim Count = v.dgRecords.Rows.Count
        Ui.Click(v.cmdNew)
        Dim it = Child(Of frmItem)()
        ' The key column of the process grid must stay hidden from the user.
        Assert.That(it.dgProcess.Columns("PkID").Visible, Iz.False)
        Ui.Click(it.cmdSave)
        Assert.That(Ui.Messages, Iz.EqualTo({"Item name is required!"}))
        it.txtItemName.Text = "Shirt"
        ' ValidateChildren makes the form take the typed name before the price and process are
        ' added.
        it.ValidateChildren()
        Enter(it.txtPrice, "450")
        Ui.WhenShown(Of frmAddProcess)(
            Sub(f)
                f.txtProcess.Focus()
                ' Focus moves into the process box and out to OK around the selection, as a user's
                ' choice would.
                f.txtProcess.SelectedValue = 1
                f.cmdOK.Focus()
                Ui.Click(f.cmdOK)
            End Sub)
        Ui.Click(it.cmdAddProcess)
        Ui.Click(it.cmdSave)
        Assert.That(v.dgRecords.Rows.Count, Iz.EqualTo(Count + 1))
        ' The step takes the process's own rate and duration.
        Assert.That(Scalar("select rate || '/' || duration from itemProcess p join item i on i.PkID=p.itemid where i.code='shirt'"), Iz.EqualTo("100/1"))

        Ui.Click(v.cmdNew)
        it = Child(Of frmItem)()
        it.txtItemName.Text = "Shirt"
        it.ValidateChildren()
        Ui.Click(it.cmdSave)
        ' Last is used because this test's first refusal message is still in the list.
        Assert.That(Ui.Messages.Last, Iz.EqualTo("Code must be a unique value!"))
        it.Dispose()

        v.txtSearch.Text = "Shirt"
        ' Searching "Shirt" could match other titles, so the row titled exactly "Shirt" is made
        ' current before Edit.
        v.dgRecords.CurrentCell = v.dgRecords.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("title").Value) = "Shirt").Cells("title")
        Ui.Click(v.cmdEdit)
        it = Child(Of frmItem)()
        ' The edited item still has the one process step added when it was created.
        Assert.That(it.dgProcess.Rows.Count, Iz.EqualTo(1))
        it.txtItemName.Text = "Formal Shirt"
        it.ValidateChildren()
        Ui.Click(it.cmdSave)
        v.txtSearch.Text = ""
        Assert.That(Titles(v.dgRecords), Has.Member("Formal Shirt").And.No.Member("Shirt"))
    End Sub

    <Test>
    Public Sub UnitsAreAddedAndEdited()
        Dash.mnuUnits.PerformClick()
        Dim v = Child(Of frmViewunits)()
        Ui.WhenShown(Of frmUnit)(
            Sub(f)
                ' The empty save is refused first, so exactly one message is expected; the second
                ' save adds "Metre".
                Ui.Click(f.cmdSave)
                f.txtUnit.Text = "Metre"
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdNew)
        Assert.That(Ui.Messages, Iz.EqualTo({"Enter Unit title!"}))
        ' Filters to the existing "Pair" unit so Edit opens it; the handler renames it to "Pairs".
        v.txtSearch.Text = "Pair"
        Ui.WhenShown(Of frmUnit)(
            Sub(f)
                f.txtUnit.Text = "Pairs"
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdEdit)
        v.txtSearch.Text = ""
        Assert.That(Titles(v.dgRecords), Has.Member("Metre").And.Member("Pairs").And.No.Member("Pair"))
    End Sub

    <Test>
    Public Sub LocationsAreAddedAndEdited()
        Dash.mnuLocations.PerformClick()
        Dim v = Child(Of frmViewLocations)()
        Ui.WhenShown(Of frmLocation)(
            Sub(f)
                ' Empty save refused, then "Rack A" is saved.
                Ui.Click(f.cmdSave)
                f.txtLocation.Text = "Rack A"
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdNew)
        Assert.That(Ui.Messages, Iz.EqualTo({"Please enter location name!"}))
        ' Only "Rack A" matches, so Edit renames it to "Rack B".
        v.txtSearch.Text = "Rack"
        Ui.WhenShown(Of frmLocation)(
            Sub(f)
                f.txtLocation.Text = "Rack B"
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdEdit)
        v.txtSearch.Text = ""
        Assert.That(Titles(v.dgRecords), Has.Member("Rack B").And.No.Member("Rack A"))
    End Sub

    <Test>
    Public Sub ProcessesAreAddedAndEdited()
        Dash.mnuProcesses.PerformClick()
        Dim v = Child(Of frmViewProcess)()
        Ui.WhenShown(Of frmProcess)(
            Sub(f)
                Ui.Click(f.cmdOk)
                f.txtTitle.Text = "Embroidery"
                ' Wages go in through Enter and the form is validated before OK, so the typed
                ' value is taken before saving.
                Enter(f.txtWages, "75")
                f.ValidateChildren()
                Ui.Click(f.cmdOk)
            End Sub)
        Ui.Click(v.cmdAdd)
        Assert.That(Ui.Messages, Iz.EqualTo({"Process name is required!"}))
        v.txtSearch.Text = "Embroidery"
        Dim Wages As Decimal
        Ui.WhenShown(Of frmProcess)(
            Sub(f)
                ' The wages are read back when the process opens for editing, showing 75 was
                ' stored.
                Wages = f.txtWages.Value
                f.txtTitle.Text = "Hand embroidery"
                f.ValidateChildren()
                Ui.Click(f.cmdOk)
            End Sub)
        Ui.Click(v.cmdEdit)
        v.txtSearch.Text = ""
        Assert.That(Wages, Iz.EqualTo(75))
        Assert.That(Titles(v.dgRecords), Has.Member("Hand embroidery").And.No.Member("Embroidery"))
    End Sub

    <Test>
    Public Sub WorkersAreAddedAndEdited()
        Shortcut("master_workers")
        Dim v = Child(Of frmViewWorkers)()
        Ui.WhenShown(Of frmWorker)(
            Sub(f)
                Ui.Click(f.cmdSave)
                f.txtTitle.Text = "Ravi"
                ' Category is picked by value; the later search in the category column expects
                ' text containing "Stitch".
                f.txtCategory.SelectedValue = 2
                Enter(f.txtOpeningBalance, "300")
                ' A date picked in the box's calendar.
                Dim Cal = GetType(gbDateBox).GetProperty("DatePick", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f.txtDOB)
                Ui.Raise(Cal, "OnDateSelected", New DateRangeEventArgs(New Date(1985, 3, 9), New Date(1985, 3, 9)))
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdNew)
        ' The worker form's refusal of an empty title reads exactly as below.
        Assert.That(Ui.Messages, Iz.EqualTo({"Customer title is required!"}))
        v.txtSearch.Text = "Ravi"
        Dim Balance As Decimal
        Dim Dob As Date?
        Ui.WhenShown(Of frmWorker)(
            Sub(f)
                ' Balance and birth date are read as the form opens for editing, showing both were
                ' stored.
                Balance = f.txtOpeningBalance.Value
                Dob = f.txtDOB.Value
                f.txtTitle.Text = "Ravi Kumar"
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdEdit)
        Assert.That(Balance, Iz.EqualTo(300))
        Assert.That(Dob, Iz.EqualTo(New Date(1985, 3, 9)))
        ' Search in the third field, the worker's category.
        v.cmbSearchIn.SelectedIndex = 2
        v.txtSearch.Text = "Stitch"
        Assert.That(Titles(v.dgRecords), Has.Member("Ravi Kumar").And.No.Member("Worker 1(sample worker)"))
    End Sub

    <Test>
    Public Sub MeasurementFormsKeepTheirQuestions()
        Dash.mnuMsrForms.PerformClick()
        Dim v = Child(Of frmViewMsrForms)()
        ' Adds a question to the open form; an empty first try is refused.
        Dim Ask = Sub(f As frmMsrForm, Question As String)
                      Ui.WhenShown(Of frmMsrQues)(
                          Sub(q)
                              Ui.Click(q.cmdSave)
                              q.txtQuestion.Text = Question
                              Ui.Click(q.cmdSave)
                          End Sub)
                      Ui.Click(f.cmdAdd)
                  End Sub
        Dim Shown As String = Nothing
        Ui.WhenShown(Of frmMsrForm)(
            Sub(f)
                Ui.Click(f.cmdSave)
                f.txtFrmName.Text = "Shirt"
                Ask(f, "Chest")
                Ask(f, "Collar")
                ' Two questions were added, and the question grid's id column must be hidden.
                Shown = f.dgFields.Rows.Count & "|" & f.dgFields.Columns("id").Visible
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdAdd)
        ' Messages in order: the empty form-name save, then one empty-question refusal per Ask.
        Assert.That(Ui.Messages, Iz.EqualTo({"Form name is required!", "Question is required?", "Question is required?"}))
        Assert.That(Shown, Iz.EqualTo("2|False"))
        v.txtSearch.Text = "Shirt"
        Ui.WhenShown(Of frmMsrForm)(
            Sub(f)
                f.txtFrmName.Text = "Formal shirt"
                Ask(f, "Sleeve")
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(v.cmdEdit)
        v.txtSearch.Text = ""
        Assert.That(Titles(v.dgRecords), Has.Member("Formal shirt"))
        ' The saved form's id, used to load it and its questions straight from the database.
        Dim id As Integer = Scalar("select id from msrfrms where title='Formal shirt'")
        ' The question added while editing comes after the two kept from creation.
        Assert.That(MyCompany.Database.msrfrms_SelectByID(id).Questions.Select(Function(q) q.title), Iz.EqualTo({"Chest", "Collar", "Sleeve"}))
    End Sub

    <Test>
    Public Sub CustomerListIsImported()
        Dim csv = Path.Combine(Folder, "list.csv")
        ' Header plus three rows: Asha as a debit of 250, Bina with gender X and no balance,
        ' Chetan as a credit of 100.
        File.WriteAllText(csv, "Title,Mobile,Gender,OpeningBalance,BalanceType" & vbLf & "Asha Rao,98450,F,250,Dr" & vbLf &
            "Bina Das,,X,," & vbLf & "Chetan,,M,100,Cr" & vbLf)
        Ui.WhenShown(Of frmTmImAcc)(
            Sub(f)
                ' The file answer is set before Select File opens the dialog; import and close
                ' follow in the same handler.
                AnswerFile(f.ofdFile, csv)
                Ui.Click(f.cmdSelectFile)
                Ui.Click(f.cmdImport)
                Ui.Click(f.cmdClose)
            End Sub)
        Main.TailorMasterCustomerListToolStripMenuItem.PerformClick()
        ' Exactly one message: Asha and Chetan import and Bina's row fails.
        Assert.That(Ui.Messages.Single, Does.StartWith("2 customer(s) imported, 1 row(s) failed."))
        Dim Rows = MyCompany.Database.ExecuteSql("select a.code, p.amount from account a join VoucherPosting p on p.AccId=a.PkID where a.acctype=16 order by a.code")
        ' Codes follow row order among those imported: Asha's debit of 250 posts as -250 under
        ' C00001, Chetan's credit of 100 as 100 under C00002.
        Assert.That(Rows.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)), Iz.EqualTo({"C00001:-250", "C00002:100"}))
    End Sub
End Class
