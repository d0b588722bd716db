Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Job cards as the shop follows them: invoices with a service item make job lines whose
''' processes are allotted to a worker, received back, tried on and delivered; the job register,
''' work allocation, quick find, job status and delivery screens and the dashboard highlights show
''' each step.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class JobCardTests
    ''' <summary>
    ''' Folder of the company's database, removed with all contents in CloseShop after
    ''' disconnecting.
    ''' </summary>
    Private Folder As String
    ''' <summary>
    ''' The program's main form, kept until every other open form has been disposed.
    ''' </summary>
    Private Main As frmMain
    ''' <summary>
    ''' The company's CurrentDate, not the machine clock, so every date in these tests is relative
    ''' to the company's own day.
    ''' </summary>
    Private Today As Date
    ''' <summary>
    ''' Tailor, Customer and Suit hold the PkIds that SendToDB sets when OpenShop saves each master.
    ''' </summary>
    Private Tailor As Integer
    Private Customer As Integer
    Private Suit As Integer

    ''' <summary>
    ''' A first run as StartTests drives it, then the masters a job card needs, saved as their
    ''' forms save them: a worker, a customer and a service item made of the seeded Cutting
    ''' (1 day) and Stitching (4 days).
    ''' </summary>
    <SetUp>
    Public Sub OpenShop()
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
        Main = QUATATIX.My.MyProject.Forms.frmMain
        Main.Show()
        Today = MyCompany.Company.CurrentDate

        ' Stat NewRow makes SendToDB insert, and PkId is read only after the save.
        Dim wrk As New account With {.Stat = RowState.NewRow, .acctype = AccTypesEnum.Workers, .title = "Ravi", .code = "ravi"}
        wrk.SendToDB(MyCompany.Database)
        Tailor = wrk.PkId
        Dim cust As New account With {.Stat = RowState.NewRow, .acctype = AccTypesEnum.Customer, .title = "Asha", .code = "asha"}
        cust.SendToDB(MyCompany.Database)
        Customer = cust.PkId
        ' Process 1 (Cutting) takes 1 day at rate 100 and process 2 (Stitching) 4 days at rate
        ' 200, in sr order; the 1-day duration is why the first allotment's worker date is Today +
        ' 1.
        Dim itm As New item With {.Stat = RowState.NewRow, .title = "Suit", .code = "suit", .isService = YesNoEnum.Yes, .price = 1000, .unitid = 1}
        itm.ProcessColection.Add(New itemProcess With {.Stat = RowState.NewRow, .ProcessId = 1, .rate = 100, .duration = 1, .sr = 1})
        itm.ProcessColection.Add(New itemProcess With {.Stat = RowState.NewRow, .ProcessId = 2, .rate = 200, .duration = 4, .sr = 2})
        itm.SendToDB(MyCompany.Database)
        Suit = itm.PkId
    End Sub

    <TearDown>
    Public Sub CloseShop()
        ' ToList takes a copy first, because disposing forms changes Application.OpenForms while
        ' the loop walks it; Main goes last, then the database is disconnected before the folder
        ' is deleted.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot Main).ToList()
            f.Dispose()
        Next
        Main.Hide()
        Main.Dispose()
        MyCompany.Database.DisconnectDatabase()
        Directory.Delete(Folder, True)
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' An invoice of Qty suits, saved as frmInvoice saves it: the voucher, then its line with the
    ''' header's dates and the item's processes. Returns the job line.
    ''' </summary>
    Private Function Book(ByVal Qty As Integer, ByVal Trial As Date, ByVal Due As Date, Optional ByVal Pr As priorityEnum = priorityEnum.Normal) As VoucherItem
        ' The number comes from the invoice counter, and UpdatePrvKey after the save advances it,
        ' so successive Book calls give INV00001, then INV00002.
        Dim VC As New Voucher With {.VcType = VoucherEnum.Invoice, .FyID = MyCompany.Company.ActiveFyID, .UserId = MyCompany.User.id,
            .VCNumber = MyCompany.MasterSetup.GetUid(MasterUIDEnum.Invoice, MyCompany.Database), .VcDate = Today,
            .TrialDate = Trial, .DeliveryDate = Due, .Priority = Pr, .A_AccID = Customer}
        Dim I As New VoucherItem With {.ItemId = Suit, .UnitId = 1, .isService = 1, .price = 1000, .CustId = Customer, .LineSr = 1}
        ' OQnt is set before VoucherItemProcessBL.Fill; the processes later read through
        ' ProcessCol are index 0 for Cutting and index 1 for Stitching.
        I.OQnt = Qty
        VoucherItemProcessBL.Fill(I, MyCompany.Database)
        I.Stat = RowState.NewRow
        ' The voucher is saved first so that its PkID exists to link the line.
        VC.SendToDB(MyCompany.Database)
        MyCompany.MasterSetup.Item(MasterUIDEnum.Invoice).UpdatePrvKey(MyCompany.Database)
        ' The line takes its dates, year and priority from the saved header, and Priority goes
        ' into isUrgent, which the priority filters later read.
        I.VcType = VC.VcType : I.VoucherDate = VC.VcDate : I.DeliveryDate = VC.DeliveryDate : I.VoucherId = VC.PkID
        I.FyId = VC.FyID : I.TrialDate = VC.TrialDate : I.isUrgent = VC.Priority
        I.SendToDB(MyCompany.Database)
        Return I
    End Function

    ''' <summary>
    ''' Process k of the line given to the tailor today, due DueIn days later, and, when Finish,
    ''' received back, as the register's allot and finish buttons write them.
    ''' </summary>
    Private Sub Work(ByVal I As VoucherItem, ByVal k As Integer, ByVal Finish As Boolean, Optional ByVal DueIn As Integer = 0)
        Dim P As VoucherItemProcess = I.ProcessCol(k)
        ' The allotment stores the process's own wages and rate, given Today and due Today +
        ' DueIn, so 0 means due the same day.
        MyCompany.Database.VoucherItemProcessUpdateAllotment(P.id, Tailor, P.wages, P.Rate, Today, Today.AddDays(DueIn))
        If Not Finish Then Exit Sub
        ' Receiving back finishes the process on Today, and the line's completion is then checked
        ' again, so finishing both processes leaves the line ready.
        MyCompany.Database.VoucherItemProcessUpdateFinish(P.id, P.Rate, P.wages, Today, 1)
        MyCompany.Database.InvProcessColAllProcessCompletedByInvLineIdAutoDone(I.PkID)
    End Sub

    ''' <summary>
    ''' The line is read fresh from the database so asserts see what was stored rather than the
    ''' in-memory VoucherItem.
    ''' </summary>
    Private Function Line(ByVal I As VoucherItem) As DataRow
        Dim t As New DataTable
        MyCompany.Database.VoucherItemSelectByPKID(I.PkID, t)
        Return t.Rows(0)
    End Function

    ''' <summary>
    ''' The line's process rows as stored, in the order that index 0 Cutting and index 1 Stitching
    ''' rely on.
    ''' </summary>
    Private Function Steps(ByVal I As VoucherItem) As DataRowCollection
        Return MyCompany.Database.VoucherItemProcessByVoucherLineID(0, I.PkID).Rows
    End Function

    ''' <summary>
    ''' Picks a row of a search box as a user does, which raises its DataRowSelected.
    ''' </summary>
    Private Sub Pick(ByVal box As Object, ByVal value As Object)
        ' box is an Object, so Value and SelectedItem are late bound; the non-public PickRow is
        ' then called with the selected row to run the same pick as a user.
        box.Value = value
        box.GetType().GetMethod("PickRow", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {box.SelectedItem})
    End Sub

    ''' <summary>
    ''' The register from the dashboard's shortcut, its filter dialog answered by Answer then Ok.
    ''' </summary>
    Private Function Register(Optional ByVal Answer As Action(Of frmConfigJobRegister) = Nothing) As frmJobReg
        ' The dialog handler is registered before ShowReport, since ShowReport opens the filter
        ' dialog, and it clicks GbButton1 after any answers.
        Ui.WhenShown(Of frmConfigJobRegister)(
            Sub(f)
                If Answer IsNot Nothing Then Answer(f)
                Ui.Click(f.GbButton1)
            End Sub)
        Dim reg As New frmJobReg
        reg.ShowReport(Main)
        Return reg
    End Function

    ''' <summary>
    ''' The dashboard's highlight lines in order, each with its Tag (its place) and its count.
    ''' </summary>
    Private Function Highlights() As List(Of Label)
        ' The dashboard is found by name among the open forms; only labels with a Tag are kept,
        ' ordered by that Tag as an integer, so list index 8 is the label tagged 8 when tags run
        ' from 0.
        Dim dash = DirectCast(Application.OpenForms("frmDashboard"), frmDashboard)
        Return dash.pnlHighlights.Controls.OfType(Of Label).Where(Function(l) l.Tag IsNot Nothing).OrderBy(Function(l) CInt(l.Tag)).ToList()
    End Function

    Private Function Count(ByVal l As Label) As Integer
        ' Reads the number after the last colon, so text such as "Done: 1" gives 1; text with no
        ' number there throws InvalidCastException.
        Return CInt(l.Text.Split(":"c).Last)
    End Function

    Private Function Listed(ByVal reg As frmJobReg) As List(Of String)
        ' Invoice numbers of the register's rows in grid order, read from each row's bound item.
        Return reg.dgRecords.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.DataBoundItem("VCNumber"))).ToList()
    End Function
#End Region

    <Test>
    Public Sub RegisterAllotsWorkToAWorkerAndCollectsIt()
        ' Two pieces of one suit, so the first process, Cutting, is current.
        Dim I = Book(2, Today, Today.AddDays(5))
        Dim reg = Register()
        Assert.That(reg.dgRecords.Grid.Rows(0).DataBoundItem("CurrentProcess"), Iz.EqualTo("Cutting"))

        ' Allotting everything with no active worker is refused with a message.
        reg.cmdAllitAll.PerformButtonClick()
        Assert.That(Ui.Messages.Last, Iz.EqualTo("No Worker has been selected!"))
        Pick(reg.txtActiveWorker, Tailor)
        reg.dgRecords.Grid.Rows(0).Selected = True
        ' Opening is raised so the context menu sets up its items for the selected row before its
        ' item is clicked.
        Ui.Raise(reg.ContextMenuStrip1, "OnOpening", New CancelEventArgs)
        reg.SendToActiveWorkerToolStripMenuItem.PerformClick()
        reg.cmdAllitAll.PerformButtonClick()
        Assert.That(Steps(I)(0)("workerId"), Iz.EqualTo(Tailor))
        Assert.That(reg.dgRecords.Grid.Rows(0).DataBoundItem("CurrentWorker"), Iz.EqualTo("Ravi"))
        ' Cutting lasts 1 day, so the worker's date is Today + 1.
        Assert.That(CDate(reg.dgRecords.Grid.Rows(0).DataBoundItem("WorkerDelDate")), Iz.EqualTo(Today.AddDays(1)))

        ' Received back with wages of 300 for the two pieces.
        reg.TabControl1.SelectedIndex = 1
        ' The collection tab lists what has been given out; wages of 300 for two pieces store a
        ' rate of 150 (300 / 2).
        reg.cmdAllDlv.PerformClick()
        Dim got = reg.dgCollection.Grid.Rows(0)
        got.Cells("wages").Value = 300D
        got.Cells("Finish").Value = True
        Ui.SayYes = True
        reg.ToolStripButton1.PerformClick()
        Dim cut = Steps(I)(0)
        Assert.That(CInt(cut("status")), Iz.EqualTo(CInt(ProcessStatusEnum.Finished)))
        Assert.That({CDec(cut("wages")), CDec(cut("rate"))}, Iz.EqualTo({300D, 150D}))
        ' With Cutting finished the current process moves on to Stitching, and the line stays
        ' NotDone while Stitching is open.
        Assert.That(reg.dgRecords.Grid.Rows(0).DataBoundItem("CurrentProcess"), Iz.EqualTo("Stitching"))
        Assert.That(CInt(Line(I)("isCompleted")), Iz.EqualTo(CInt(JobCardStatusEnum.NotDone)))

        reg.MarkTiralDoneToolStripMenuItem.PerformClick()
        Assert.That(reg.lblTrialStatus.Text, Iz.EqualTo("Trial : Done"))
        Ui.Click(reg.cmdCancel)
        ' Closing the register refreshes the dashboard, so highlight 8, trials done, counts the
        ' trial just marked.
        Assert.That(Count(Highlights()(8)), Iz.EqualTo(1), "trials done")
    End Sub

    <Test>
    Public Sub WorkAllocationFinishesTheLastProcessAndCompletesTheJob()
        ' Cutting is already finished through Work, so the allocation form deals with Stitching,
        ' row 1 of its process grid.
        Dim I = Book(1, Today, Today.AddDays(5))
        Work(I, 0, True)
        Dim reg = Register()
        Ui.WhenShown(Of frmWorkAllocation)(
            Sub(f)
                ' Stitching is given to the tailor, then received back.
                f.dgProcess.CurrentCell = f.dgProcess.Rows(1).Cells("Process")
                ' The first update allots Stitching to the tailor; the second, after the status is
                ' validated as Finished, receives it back.
                f.txtWorkerCategory.SelectedValue = WorkerLookupEnum.ShowAllWorkers
                f.txtWorker.SelectedValue = Tailor
                Ui.Click(f.cmdUpdateProcess)
                f.txtProcessStatus.SelectedValue = ProcessStatusEnum.Finished
                Ui.Raise(f.txtProcessStatus, "OnValidating", New CancelEventArgs)
                Ui.Click(f.cmdUpdateProcess)
                Ui.Click(f.cmdCLose)
            End Sub)
        ' The double-click at (5, 30) must land on the register's only data row to open that job's
        ' work allocation.
        Ui.Raise(reg.dgRecords.Grid, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 30, 0))

        Assert.That(Ui.Messages, Has.Member("All process of this job is now completed."))
        Dim stitch = Steps(I)(1)
        Assert.That(CInt(stitch("status")), Iz.EqualTo(CInt(ProcessStatusEnum.Finished)))
        Assert.That(stitch("workerId"), Iz.EqualTo(Tailor))
        Assert.That(CDate(stitch("CompletedDate")), Iz.EqualTo(Today))
        ' Finishing the last process marks the stored line Done, and the register's own row shows
        ' it once the allocation form closes.
        Assert.That(CInt(Line(I)("isCompleted")), Iz.EqualTo(CInt(JobCardStatusEnum.Done)))
        Assert.That(CInt(reg.dgRecords.Grid.Rows(0).DataBoundItem("isCompleted")), Iz.EqualTo(CInt(JobCardStatusEnum.Done)))
    End Sub

    <Test>
    Public Sub DeliveryScreenDeliversFinishedItemsAndTakesPayment()
        ' Ready (INV00001) has both processes finished, while Open (INV00002) has none.
        Dim Ready = Book(1, Today, Today)
        Work(Ready, 0, True) : Work(Ready, 1, True)
        Dim Open = Book(1, Today, Today)
        ' The highlights are recounted after the direct database writes; index 6 is ready but not
        ' delivered.
        DirectCast(Application.OpenForms("frmDashboard"), frmDashboard).RefreshHighlights()
        Assert.That(Count(Highlights()(6)), Iz.EqualTo(1), "ready, not delivered")
        Dim f As New frmDelRecp With {.MdiParent = Main}
        f.Show()
        f.GbTextBox1.Text = "INV00002"
        ' Validating the number loads that invoice's lines, and delivering a line with open
        ' processes is refused and leaves it NotDeliverd.
        Ui.Raise(f.GbTextBox1, "OnValidating", New CancelEventArgs)
        Ui.SayYes = True
        Ui.Click(f.GbButton2)
        Assert.That(Ui.Messages.Last, Iz.EqualTo("Inv INV00002 Sr 1 Item 'Suit' is not completed, can't delivered."))
        Assert.That(CInt(Line(Open)("isDelivered")), Iz.EqualTo(CInt(DeliveryStatusEnum.NotDeliverd)))

        f.GbTextBox1.Text = "INV00001"
        Ui.Raise(f.GbTextBox1, "OnValidating", New CancelEventArgs)
        Ui.Click(f.GbButton2)
        ' Delivery stores the state and Today as DeliveredDate, and the screen's grid shows the
        ' new state.
        Assert.That(CInt(Line(Ready)("isDelivered")), Iz.EqualTo(CInt(DeliveryStatusEnum.Deliverd)))
        Assert.That(CDate(Line(Ready)("DeliveredDate")), Iz.EqualTo(Today))
        Assert.That(CInt(f.dgItems.Rows(0).DataBoundItem("isDelivered")), Iz.EqualTo(CInt(DeliveryStatusEnum.Deliverd)))

        Ui.Click(f.cmdReceiptNow)
        ' A receipt needs an amount; with 400 it becomes RCP00001 with the customer as
        ' particulars, advances the receipt counter and gives the customer a balance of 400 from
        ' SysOpBalDate to Today.
        Assert.That(Ui.Messages.Last, Iz.EqualTo("Enter receipt amount!"))
        f.txtReceiptAmount.Value = 400
        Ui.Click(f.cmdReceiptNow)
        Assert.That(Ui.Messages.Last, Iz.EqualTo("Receipt created."))
        Dim rcp = MyCompany.Database.VoucherRegisterRpt(Today, Today, MyCompany.Company, VoucherEnum.Receipt).Rows(0)
        Assert.That({rcp("VCNumber"), rcp("Particulars")}, Iz.EqualTo({"RCP00001", "Asha"}))
        Assert.That(MyCompany.MasterSetup.GetUid(MasterUIDEnum.Receipt, MyCompany.Database), Iz.EqualTo("RCP00002"))
        Assert.That(MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, Today, Customer), Iz.EqualTo(400D))
        f.Close()
        ' No explicit refresh is called, so closing the delivery screen is what brings highlight 6
        ' back to 0.
        Assert.That(Count(Highlights()(6)), Iz.EqualTo(0), "ready, not delivered")
    End Sub

    <Test>
    Public Sub QuickFindFindsJobsByBarcodeAndByCustomer()
        ' Two bookings for the same customer: INV00001 and INV00002.
        Book(1, Today, Today) : Book(1, Today, Today)
        Dim dash = DirectCast(Application.OpenForms("frmDashboard"), frmDashboard)
        Ui.WhenShown(Of frmQuickFind)(
            Sub(f)
                ' A barcode lookup lists only its own invoice, and the found register shows a
                ' balance line.
                f.txtBarcode.Text = "INV00002"
                Ui.Raise(f.txtBarcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            End Sub)
        dash.mnuQuickFind.PerformClick()
        Dim found = Application.OpenForms.OfType(Of frmJobReg).Last
        Assert.That(Listed(found), Iz.EqualTo({"INV00002"}))
        Assert.That(found.lblBalance.Text, Does.StartWith("Balance"))
        ' A process allotted from the found row: the register reads its own rows again.
        Ui.WhenShown(Of frmWorkAllocation)(
            Sub(f)
                f.txtWorkerCategory.SelectedValue = WorkerLookupEnum.ShowAllWorkers
                f.txtWorker.SelectedValue = Tailor
                Ui.Click(f.cmdUpdateProcess)
                Ui.Click(f.cmdCLose)
            End Sub)
        ' Enter on the found row opens its work allocation; afterwards the register reads its rows
        ' again, keeping only INV00002 and now showing the worker.
        Ui.Raise(found.dgRecords.Grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.That(Listed(found), Iz.EqualTo({"INV00002"}))
        Assert.That(found.dgRecords.Grid.Rows(0).DataBoundItem("CurrentWorker"), Iz.EqualTo("Ravi"))

        Ui.WhenShown(Of frmQuickFind)(
            Sub(f)
                ' Searching by customer information lists both of the customer's jobs.
                f.txtLookIn.SelectedValue = QuickFindLookINEnum.CustomerInformation
                Ui.Click(f.cmdOk)
            End Sub)
        dash.mnuQuickFind.PerformClick()
        Assert.That(Listed(Application.OpenForms.OfType(Of frmJobReg).Last), Iz.EqualTo({"INV00001", "INV00002"}))
    End Sub

    <Test>
    Public Sub HighlightsCountEachStateAndTheirLinksListWhatTheyCount()
        ' Job 1 untouched, job 2 finished with trial done, job 3 Cutting allotted but not
        ' received: three allotments are due from workers, two received and one not.
        Book(1, Today, Today)
        Dim Ready = Book(1, Today, Today)
        Work(Ready, 0, True) : Work(Ready, 1, True)
        MyCompany.Database.VoucherItemMarkAsTrialDone(Ready.PkID)
        Work(Book(1, Today, Today), 0, False)
        DirectCast(Application.OpenForms("frmDashboard"), frmDashboard).RefreshHighlights()

        Dim labels = Highlights()
        Dim counts = labels.Select(AddressOf Count).ToArray()
        ' Booked, not allotted, waiting; deliveries due, ready, not ready, ready not delivered;
        ' trials due, done, not done; due from workers, received, not received.
        Assert.That(counts, Iz.EqualTo({3, 1, 1, 3, 1, 2, 1, 3, 1, 2, 3, 2, 1}))
        ' Each link opens a register whose row count must equal its own highlight's count, found
        ' through its Tag; it is disposed so the next Last finds the new register.
        For Each l In labels.OfType(Of LinkLabel)
            Ui.Raise(l, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(l.Links(0)))
            Dim reg = Application.OpenForms.OfType(Of frmJobReg).Last
            Assert.That(reg.dgRecords.Grid.Rows.Count, Iz.EqualTo(counts(CInt(l.Tag))), l.Text)
            reg.Dispose()
        Next
    End Sub

    <Test>
    Public Sub RegisterFiltersMatchTheStoredStates()
        ' INV00001: urgent, finished (each process due the day after it was given), trial done,
        ' delivered today, trial in two days. INV00002: normal, nothing done, trial today.
        Dim Done = Book(1, Today.AddDays(2), Today.AddDays(3), priorityEnum.Urgent)
        Work(Done, 0, True, 1) : Work(Done, 1, True, 1)
        MyCompany.Database.VoucherItemMarkAsTrialDone(Done.PkID)
        MyCompany.Database.VoucherItemMarkAsDelivered(Done.PkID, Today)
        Book(1, Today, Today.AddDays(3))
        ' Builds a report over the financial year, applies one filter, opens a register with it
        ' and returns the listed numbers; these registers stay open until CloseShop.
        Dim Shows = Function(Filter As Action(Of gbReport)) As String()
                        Dim r As New gbReport(MyCompany) With {.ReportPeriod = ReportPeriodEnum.FinancialYear}
                        Filter(r)
                        Dim Found As New frmJobReg
                        Found.ShowReport(Main, r)
                        Return Listed(Found).ToArray()
                    End Function

        Assert.That(Shows(Sub(r) r.Prioirty = priorityEnum.Urgent), Iz.EqualTo({"INV00001"}))
        Assert.That(Shows(Sub(r) r.Prioirty = priorityEnum.Normal), Iz.EqualTo({"INV00002"}))
        Assert.That(Shows(Sub(r) r.JobCardStatus = JobCardStatusEnum.Done), Iz.EqualTo({"INV00001"}))
        Assert.That(Shows(Sub(r) r.JobCardStatus = JobCardStatusEnum.NotDone), Iz.EqualTo({"INV00002"}))
        Assert.That(Shows(Sub(r) r.DelSatus = DeliveryStatusEnum.Deliverd), Iz.EqualTo({"INV00001"}))
        Assert.That(Shows(Sub(r) r.DelSatus = DeliveryStatusEnum.NotDeliverd), Iz.EqualTo({"INV00002"}))
        Assert.That(Shows(Sub(r) r.TrialSatus = TrialStatusEmum.Done), Iz.EqualTo({"INV00001"}))
        Assert.That(Shows(Sub(r) r.TrialSatus = TrialStatusEmum.Notdone), Iz.EqualTo({"INV00002"}))
        ' Sets which date the report looks up and narrows the range to that single day.
        Dim OnDay = Sub(r As gbReport, Field As LookUpDateEnum, Day As Date)
                        r.DateLoockUp = Field
                        r.StartDate = Day
                        r.EndDate = Day
                    End Sub
        Assert.That(Shows(Sub(r) OnDay(r, LookUpDateEnum.TrialDate, Today)), Iz.EqualTo({"INV00002"}))
        Assert.That(Shows(Sub(r) OnDay(r, LookUpDateEnum.DeliveredDate, Today)), Iz.EqualTo({"INV00001"}))
        ' Finished work lists one row per process: given today, due tomorrow, by the tailor.
        Assert.That(Shows(Sub(r)
                              r.ProcessStatus = ProcessStatusEnum.Finished
                              OnDay(r, LookUpDateEnum.AllotmentDate, Today)
                          End Sub), Iz.EqualTo({"INV00001", "INV00001"}))
        ' Through the register's filter dialog: the tailor's finished stitching.
        Dim reg = Register(Sub(f)
                               f.txtReportPeriod.SelectedValue = ReportPeriodEnum.FinancialYear
                               f.txtProcessStatus.SelectedValue = ProcessStatusEnum.Finished
                               f.txtWorkers.SelectedValue = Tailor
                               f.txtProcess.SelectedValue = 2
                           End Sub)
        Assert.That(Listed(reg), Iz.EqualTo({"INV00001"}))
    End Sub
End Class
