Imports System.IO
Imports System.Net.Sockets
Imports System.Windows.Forms

''' <summary>
''' Administration and tools as the program joins them: users and the login, backup and restore,
''' registration, the configuration forms, the log, the database tool, the update of an older
''' database and the patch item.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AdminTests
    ''' <summary>
    ''' The data folder of the test's company; each test may reopen it with OpenCompany, and the
    ''' teardown deletes it.
    ''' </summary>
    Private Folder As String

    <SetUp>
    Public Sub OpenNewCompany()
        Folder = Ui.NewFolder()
        Ui.AnswerMessages()
        ' A new folder holds no database, so OpenCompany asks frmRestore which way to start; the
        ' handler must be set before the call because that question blocks until it is answered.
        Ui.WhenShown(Of frmRestore)(Sub(f) Ui.Click(f.lblNew))
        ' With the authentication setting at zero no login is asked and the built-in user 1 is
        ' loaded, so every test starts as the administrator.
        Assert.That(OpenCompany(Folder), Iz.True)
    End Sub

    <TearDown>
    Public Sub DropCompany()
        ' The next test or fixture gets a fresh main window, which reads its company on Load.
        Dim main = DefaultMain()
        ' ToList copies the forms first, since disposing a form removes it from OpenForms while
        ' the loop would still be walking that collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot main).ToList()
            f.Dispose()
        Next
        main.Hide()
        main.Dispose()
        ' The connection is closed before the folder is deleted, so the delete can reach the
        ' database file.
        MyCompany.Database.DisconnectDatabase()
        Directory.Delete(Folder, True)
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' The program's own frmMain (My.Forms), which the forms call by name, with its window made.
    ''' </summary>
    Private Shared Function DefaultMain() As frmMain
        ' The default instance is the one the program's code reaches through frmMain; once
        ' disposed in the teardown, the next access makes a new one.
        Dim main = Global.QUATATIX.My.MyProject.Forms.frmMain
        ' Reading Handle creates the window without showing it; ToString only discards the value.
        If Not main.IsHandleCreated Then main.Handle.ToString()
        Return main
    End Function

    ''' <summary>
    ''' A company and its year in the data, read by the shown main window and its dashboard.
    ''' </summary>
    Private Shared Function ShowMain() As frmMain
        ' The company's current date lies inside the financial year inserted below, so the year
        ' can be made the active one.
        Dim cmp As New company With {.Title = "Stitch Well", .currencySymbol = "$", .CurrentDate = New Date(2026, 4, 2),
            .cntID = 1, .Culture = "en-GB", .DateFormat = "dd/MM/yyyy"}
        cmp.SendToDB(MyCompany.Database)
        Dim fy As New FinancialYear With {.FyStartDate = New Date(2026, 4, 1), .FyEndDate = New Date(2027, 3, 31),
            .Status = LockEnum.Unlocked, .BookName = "2026-27"}
        MyCompany.Database.FyInsert(fy)
        ' Uses the id found in fy after FyInsert, so the active year points at the row just
        ' written.
        MyCompany.Database.ActiveFyIdAndCurrentDateUpdate(fy.id, cmp.CurrentDate)
        Dim main = DefaultMain()
        main.Show()
        main.ReadCompanyMeta()
        Return main
    End Function

    ''' <summary>
    ''' Answers the next file dialog with this file, typed as its name.
    ''' </summary>
    Private Shared Sub ChooseFile(ByVal file As String)
        ' A file dialog is taken to be a form defined in the Windows Forms assembly itself, with a
        ' Button as its accept button and at least one ComboBox; the program's own forms live in
        ' another assembly and never match.
        AnswerForm(Function(f) f.GetType.Assembly Is GetType(Form).Assembly AndAlso TypeOf f.AcceptButton Is Button AndAlso f.Controls.OfType(Of ComboBox).Any(),
                   Sub(f)
                       ' The exact type test skips ComboBox subclasses; of the plain ones the last
                       ' in Controls order is taken as the file name box.
                       f.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType Is GetType(ComboBox)).Text = file
                       f.AcceptButton.PerformClick()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Answers the next InputBox (under Mono a plain Form with one TextBox) with this text.
    ''' </summary>
    Private Shared Sub AnswerInput(ByVal text As String)
        ' Only a form whose type is exactly Form matches, so every form of the program, each a
        ' subclass, is left alone.
        AnswerForm(Function(f) f.GetType Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox).Any(),
                   Sub(f)
                       f.Controls.OfType(Of TextBox).First().Text = text
                       f.AcceptButton.PerformClick()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Polls every 50 ms on a Windows Forms timer, whose ticks run only while a message loop is
    ''' pumping, as ShowDialog or DoEvents do; the first visible form that matches is answered once.
    ''' </summary>
    Private Shared Sub AnswerForm(ByVal match As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick,
            Sub()
                Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                If f Is Nothing Then Exit Sub
                ' The timer is stopped before the answer runs, because clicking the accept button
                ' may pump messages, and a tick in between would answer the same form again.
                tmr.Stop()
                tmr.Dispose()
                answer(f)
            End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Pumps messages for at most 20 seconds so work posted back with BeginInvoke can run; on
    ''' timeout it returns quietly and the assertions that follow report the failure.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim till = Now.AddSeconds(20)
        Do Until done() OrElse Now > till
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
#End Region

    <Test>
    Public Sub AdminAddsUserAndTheLoginAsksForIt()
        Ui.WhenShown(Of frmAdmin)(
            Sub(a)
                ' The users tab is selected so its grid and buttons are the ones in use.
                a.TabControl1.SelectedTab = a.TabPage1
                Ui.WhenShown(Of frmUser)(
                    Sub(u)
                        u.txtTitle.Text = "Tailor"
                        u.txtEmail.Text = "tailor@shop"
                        u.txtMobile.Text = "555"
                        u.txtPassword.Text = "needle"
                        u.txtUserType.SelectedValue = UserEnum.User
                        Ui.Click(u.cmdSave)
                    End Sub)
                ' The frmUser handler is set first because cmdAddUser shows that form as a dialog.
                Ui.Click(a.cmdAddUser)
                ' Without a password of its own the administrator may not switch the login on.
                a.TabControl1.SelectedTab = a.TabPage3
                ' This first attempt comes before the administrator has a password, so it is
                ' refused with the message checked after the dialog closes.
                a.txtEnbAuth.Checked = True
                Ui.Click(a.cmdApplyUserSettings)
                a.TabControl1.SelectedTab = a.TabPage1
                ' Row 0 is the administrator; cmdEditUser opens the selected row, whose user type
                ' cannot be changed.
                a.BindingContext(a.dgUsers.DataSource).Position = 0
                Ui.WhenShown(Of frmUser)(
                    Sub(u)
                        Assert.That(u.txtUserType.Enabled, Iz.False)
                        u.txtEmail.Text = "admin@shop"
                        u.txtMobile.Text = "111"
                        u.txtPassword.Text = "thimble"
                        Ui.Click(u.cmdSave)
                    End Sub)
                Ui.Click(a.cmdEditUser)
                Assert.That(a.dgUsers.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).FormattedValue)), Iz.EqualTo({"Luca administrator", "Luca user"}))
                a.TabControl1.SelectedTab = a.TabPage3
                a.txtEnbAuth.Checked = True
                Ui.Click(a.cmdApplyUserSettings)
                Ui.Click(a.cmdClose)
            End Sub)
        ' Call is needed because a VB statement cannot begin with New.
        Call New frmAdmin().ShowDialog()
        Assert.That(Ui.Messages, Iz.EqualTo({"Please set password for administrator before enable user authentication."}))
        ' Editing the administrator also changed the open user, which is that same row.
        Assert.That(MyCompany.User.email, Iz.EqualTo("admin@shop"))

        ' The restart asks for the login, refuses a wrong password and takes the mobile number.
        MyCompany.Database.DisconnectDatabase()
        Ui.Messages.Clear()
        ' The first try gives an email and a wrong password and is refused; the second gives the
        ' mobile number with the right password.
        Ui.WhenShown(Of frmLogin)(
            Sub(l)
                l.txtUid.Text = "tailor@shop"
                l.txtPassword.Text = "pin"
                Ui.Click(l.cmdOk)
                l.txtUid.Text = "555"
                l.txtPassword.Text = "needle"
                Ui.Click(l.cmdOk)
            End Sub)
        ' The login is now asked because the authentication setting was switched on and saved to
        ' the database.
        Assert.That(OpenCompany(Folder), Iz.True)
        Assert.That(Ui.Messages, Iz.EqualTo({"Invalid login credentials."}))
        Assert.That(MyCompany.User.title, Iz.EqualTo("Tailor"))
        ' A successful login adds a LogOn entry to the action log.
        Assert.That(MyCompany.log.Last.Task, Iz.EqualTo(gbLogItem.ActionENum.LogOn))
    End Sub

    <Test>
    Public Sub UserAuthTellsEmailMobileAndWrongApart()
        Dim u As New user With {.title = "Tailor", .email = "t@shop", .mobile = "555", .pwd = "needle", .isAdmin = UserEnum.User, .Stat = RowState.AddNew}
        u.SendToDB(MyCompany.Database)
        Dim found As New user
        ' UserAuth returns 1 for a match by email, 2 for a match by mobile number, and 3 when the
        ' user is found but the password is wrong, and it fills found on a match.
        Assert.That(MyCompany.Database.UserAuth("t@shop", "needle", found), Iz.EqualTo(1))
        Assert.That(found.id, Iz.EqualTo(u.id))
        Assert.That(MyCompany.Database.UserAuth("555", "needle", found), Iz.EqualTo(2))
        Assert.That(MyCompany.Database.UserAuth("555", "pin", found), Iz.EqualTo(3))
        ' A loaded user is saved as an update of its row.
        found.Load(MyCompany.Database)
        found.title = "Cutter"
        found.SendToDB(MyCompany.Database)
        Assert.That(MyCompany.Database.UserSelectByID(u.id)("title"), Iz.EqualTo("Cutter"))
    End Sub

    <Test>
    Public Sub BackupIsRestoredFromAdministrationAndAtTheFirstRun()
        ShowMain()
        Dim zip = Path.Combine(Folder, "backup.lbp")
        Dim waitBox As Boolean
        Ui.WhenShown(Of frmAdmin)(
            Sub(a)
                a.TabControl1.SelectedTab = a.tabBack
                a.txtBackuppath.Text = zip
                Ui.Click(a.GbButton1)
                ' Checked at once after the click: the wait form is open while the backup runs in
                ' the background.
                waitBox = Application.OpenForms.OfType(Of frmThredProcess).Any()
                WaitFor(Function() Ui.Messages.Count = 1)
                ' A user added after the backup; the restore must drop it, leaving only the
                ' administrator in the grid.
                Dim later As New user With {.title = "Later", .email = "l@shop", .mobile = "9", .pwd = "", .isAdmin = UserEnum.User, .Stat = RowState.AddNew}
                later.SendToDB(MyCompany.Database)
                ChooseFile(zip)
                Ui.Click(a.cmdRestore)
                WaitFor(Function() Ui.Messages.Count = 2)
                Assert.That(a.dgUsers.Rows.Count, Iz.EqualTo(1))
                Ui.Click(a.cmdClose)
            End Sub)
        Call New frmAdmin().ShowDialog()
        Assert.That(waitBox, Iz.True)
        Assert.That(Ui.Messages, Iz.EqualTo({"Backup file created successfully.", "Database restore completed successfully."}))
        ' After the background work ends, the main window must be usable again.
        Assert.That(DefaultMain().Enabled, Iz.True)
        Assert.That(MyCompany.Database.UsersSelectAll().Rows.Count, Iz.EqualTo(1))
        Assert.That(MyCompany.Company.Title, Iz.EqualTo("Stitch Well"))

        MyCompany.Database.DisconnectDatabase()
        Dim second = Ui.NewFolder()
        ' The file dialog is answered before the click on lblRestore opens it.
        Ui.WhenShown(Of frmRestore)(Sub(f)
                                        ChooseFile(zip)
                                        Ui.Click(f.lblRestore)
                                    End Sub)
        Assert.That(OpenCompany(second), Iz.True)
        Dim cmp As New company
        MyCompany.Database.CompanySelect(cmp)
        Assert.That(cmp.Title, Iz.EqualTo("Stitch Well"))
        MyCompany.Database.DisconnectDatabase()
        Directory.Delete(second, True)
        ' Reconnects to the test's own folder so that the teardown closes and deletes the right
        ' data.
        MyCompany.Database = New gbDatabase(Folder)
        MyCompany.Database.ConnectDatabase()
    End Sub

    <Test>
    Public Sub FileThatIsNoBackupLeavesTheData()
        Dim other = Path.Combine(Folder, "other.lbp")
        File.WriteAllText(other, "no backup")
        ' A text file is no zip archive, so ExtractToDirectory throws InvalidDataException before
        ' RestoreBackup deletes anything.
        Assert.Throws(Of InvalidDataException)(Sub() RestoreBackup(other))
        Assert.That(MyCompany.Database.isDatabaseExsits(), Iz.True)
    End Sub

    <Test>
    Public Sub RegistrationIsRefusedAndTheProgramStaysTheTrial()
        ' Port 0 makes the system choose a free port; the listener is stopped so the stub gateway
        ' can bind that port.
        Dim listener As New TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Dim gateway = Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "..", "stubs", "Gateway", "bin", "Release", "net48", "Gateway.exe")
        Dim server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & gateway & """ " & port & " """ & Path.Combine(Folder, "sms.log") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim url = Global.QUATATIX.My.MySettings.Default("LicenseServerUrl")
        Dim started As Date
        Try
            ' The gateway's first line of output is taken as the sign that it is listening.
            WaitFor(Function() server.StandardOutput.Peek() >= 0)
            started = Now
            ' Points the licence check at the local stub; the Finally block restores the setting
            ' and stops the process even when a step fails.
            Global.QUATATIX.My.MySettings.Default("LicenseServerUrl") = "http://127.0.0.1:" & port
            Ui.WhenShown(Of frmRepairDB)(
                Sub(f)
                    f.txtEmail.Text = "owner@shop"
                    f.txtPassword.Text = "secret"
                    f.txtLicenseNumber.Text = "LIC-0001"
                    ' Three tries in a row; each must be refused with its own message.
                    For n = 1 To 3
                        Ui.Click(f.GbButton1)
                    Next
                    Ui.Click(f.GbButton2)
                End Sub)
            Using Ui.FreeConnectionsLater("http://127.0.0.1:" & port)
                Call New frmRepairDB().ShowRepair()
            End Using
        Finally
            Global.QUATATIX.My.MySettings.Default("LicenseServerUrl") = url
            server.Kill()
        End Try
        ' Each try is refused at once, the third too.
        Assert.That(Ui.Messages, Iz.EqualTo(Enumerable.Repeat("Invalid license number!", 3)))
        ' The timer starts once the stub has answered, so the three tries together must finish
        ' within 5 seconds.
        Assert.That(Now, Iz.LessThan(started.AddSeconds(5)), "The third try waited for a connection.")
        Assert.That(IsRegistered, Iz.False)
        Ui.WhenShown(Of frmAbout)(
            Sub(f)
                ' With IsRegistered false the About box shows the trial texts.
                Assert.That({f.lblUserName.Text, f.lblLicenseNumber.Text}, Iz.EqualTo({"Trial Version", "Not registered"}))
                Ui.Click(f.GbButton1)
            End Sub)
        Call New frmAbout().ShowDialog()
    End Sub

    <Test>
    Public Sub SystemConfigurationIsSavedAndReadAtTheStart()
        Ui.WhenShown(Of frmConfig)(
            Sub(c)
                ' A new database starts with a delivery margin of 7.
                Assert.That(c.txtDelMargin.Value, Iz.EqualTo(7))
                c.txtDelMargin.Value = 5
                c.txtTrialMargin.Value = 2
                c.txtReportPeriod.SelectedValue = ReportPeriodEnum.Quarter2
                c.chkPrintMsrForm.Checked = True
                Ui.Click(c.cmdSave)
            End Sub)
        Assert.That(New frmConfig().ShowDialog(), Iz.EqualTo(DialogResult.OK))
        ' Reading the settings again shows the values reached the database and not only the
        ' objects in memory.
        ReadCompanySettings()
        Assert.That(MyCompany.SysConfig(SysConfigEnum.DefaultDeliveryDate).IntVal, Iz.EqualTo(5))
        Assert.That(MyCompany.SysConfig(SysConfigEnum.DefaultTrialDate).IntVal, Iz.EqualTo(2))
        Assert.That(MyCompany.SysConfig(SysConfigEnum.ReportDefaultPeriod).IntVal, Iz.EqualTo(CInt(ReportPeriodEnum.Quarter2)))
        Assert.That(MyCompany.PrintSetup.PrintMsrFormAfterSave, Iz.True)
    End Sub

    <Test>
    Public Sub FormConfigurationNumbersTheNextCustomer()
        Dim main = ShowMain()
        Dim first As New frmCustomer
        first.Add(New gbLinker(main).AddChild(first))
        ' The first customer code is the default prefix followed by the number 1 padded to five
        ' digits.
        Assert.That(first.txtAccCode.Text, Iz.EqualTo("C00001"))
        Ui.WhenShown(Of frmFormConfig)(
            Sub(f)
                ' The configuration form edits the customer form's own MyConfig object.
                Assert.That(f.pgConfig.SelectedObject, Iz.SameAs(first.MyConfig))
                f.txtPrefix.Text = "C-"
                f.txtStartingNumber.Value = 500
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.Click(first.cmdConfig)
        Dim second As New frmCustomer
        second.Add(New gbLinker(main).AddChild(second))
        ' Prefix C- and starting number 500 give C-00500: the number is padded to five digits, as
        ' with 00001.
        Assert.That(second.txtAccCode.Text, Iz.EqualTo("C-00500"))
        ReadCompanySettings()
        ' After the setup is read again the same code comes out, so the new numbering was stored.
        Assert.That(MyCompany.MasterSetup.GetUid(MasterUIDEnum.CustomerUID, MyCompany.Database), Iz.EqualTo("C-00500"))
        first.Dispose()
        second.Dispose()
    End Sub

    <Test>
    Public Sub LogListsTheActionsDoneAndIsKept()
        Dim main = ShowMain()
        Dim cust As New frmCustomer
        cust.Add(New gbLinker(main).AddChild(cust))
        cust.txtTitle.Text = "Ravi"
        Ui.Click(cust.cmdSave)
        Dim log As New frmViewLog
        log.ShowLog()
        Dim row = log.dgRecords.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)).ToArray
        ' Cells 0, 1 and 3 hold the action, the record's text and the user's title.
        Assert.That({row(0), row(1), row(3)}, Iz.EqualTo({"Created", "Customer:Ravi", "Administrator"}))
        log.Close()
        SaveLog()
        ReadCompanySettings()
        ' Single proves that the saved and reread log holds exactly the one entry made by the
        ' save.
        Assert.That(MyCompany.log.Single.MasterText, Iz.EqualTo("Customer:Ravi"))
    End Sub

    <Test>
    Public Sub DatabaseToolShowsTheRowsOfAQuery()
        Ui.WhenShown(Of frmSchema)(
            Sub(f)
                Assert.That(f.lstTables.Items.Count, Iz.GreaterThan(20))
                f.txtSql.Text = "select id, title from User"
                Ui.Click(f.cmdRun)
                ' The new database has just one user, the administrator.
                Assert.That(f.lblStatus.Text, Iz.EqualTo("1 row(s)"))
                Assert.That(f.dgRecords.Rows(0).Cells(1).Value, Iz.EqualTo("Administrator"))
                Ui.Click(f.cmdClose)
            End Sub)
        Call New frmSchema().ShowDialog()
    End Sub

    <Test>
    Public Sub OlderDatabaseIsUpdatedOnce()
        ' Row 999 holds the stored database version; an older value there makes CheckUpdates run
        ' the update at the next start.
        MyCompany.Database.ExecuteSql("update SysConfig set IntVal = 15003 where id = 999")
        MyCompany.Database.ExecuteSql("delete from SysConfig where id = 1005")
        MyCompany.Database.DisconnectDatabase()
        Assert.That(OpenCompany(Folder), Iz.True)
        Assert.That(Ui.Messages, Iz.EqualTo({"Update", "DB updated."}))
        ' After the update the stored version equals gbDatabase.DbVersion and the authentication
        ' setting reads 0 again.
        Assert.That(MyCompany.SysConfig(SysConfigEnum.DbVersion).IntVal, Iz.EqualTo(gbDatabase.DbVersion))
        Assert.That(MyCompany.SysConfig(SysConfigEnum.Authentication).IntVal, Iz.EqualTo(0))
        MyCompany.Database.DisconnectDatabase()
        Ui.Messages.Clear()
        Assert.That(OpenCompany(Folder), Iz.True)
        ' A second start finds the current version and shows no update messages.
        Assert.That(Ui.Messages, Iz.Empty)
        ' A database without a stored version is updated too.
        MyCompany.Database.ExecuteSql("delete from SysConfig where id = 999")
        ReadCompanySettings()
        Assert.That(Ui.Messages.Count, Iz.EqualTo(2))
        Assert.That(MyCompany.SysConfig(SysConfigEnum.DbVersion).IntVal, Iz.EqualTo(gbDatabase.DbVersion))
    End Sub

    <Test>
    Public Sub PatchItemRunsOnlyForItsId()
        Dim main = DefaultMain()
        ' The first text is refused and the second accepted, giving the two messages in that
        ' order.
        AnswerInput("15004")
        main.QuickInfoToolStripMenuItem.PerformClick()
        AnswerInput("vkt15004")
        main.QuickInfoToolStripMenuItem.PerformClick()
        Assert.That(Ui.Messages, Iz.EqualTo({"Invalid patch id.", "Patch applied."}))
    End Sub
End Class
