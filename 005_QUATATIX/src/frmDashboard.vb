Imports System.Reflection

''' <summary>
''' The hub inside frmMain: company title, shortcuts, bookmarks, the quick invoice look-up, the
''' sales chart and the highlights of the company's current date. frmMain uses the default
''' instance and tells it apart by the Name "frmDashboard".
''' </summary>
Public Class frmDashboard

    ''' <summary>
    ''' Parent of the vouchers and books opened from here; frmJobReg adds the invoices it opens too.
    ''' </summary>
    Public WithEvents pLinker As New gbLinker(Me)

    Private HL As Highlights
    Private HighlightLabels As New List(Of Label)
    ''' <summary>
    ''' One line per counter, in the order of the values in RefreshHighlights and the cases of
    ''' HighlightReport.
    ''' </summary>
    Private ReadOnly HighlightCaptions() As String = {"New bookings", "Not allotted to a worker", "Waiting for a worker (2 months)",
        "Deliveries due", "Ready for delivery", "Not ready for delivery", "Ready, not delivered (2 months)",
        "Trials due", "Trials done", "Trials not done",
        "Due from workers", "Received from workers", "Not received from workers"}

#Region "Bookmarks"
    Public Sub LoadBookmarks(ByVal b As BookmarkBL)
        Bookmarks1.Items = b
        AddBookmark1.Bookmarks = b
    End Sub

    ''' <summary>
    ''' The form the user picked becomes the one "Add to bookmarks" saves; Nothing (a menu
    ''' shortcut) disables the link.
    ''' </summary>
    Private Sub SetBookmarkInfo(ByVal b As Bookmark)
        If Not IsNothing(b) Then AddBookmark1.BookmarkInfo = b
        AddBookmark1.Enabled = Not IsNothing(b) AndAlso Not IsNothing(AddBookmark1.Bookmarks)
    End Sub

    Private Sub Bookmarks1_BookmarkDoubleClick(ByVal BookmarkItem As Bookmark) Handles Bookmarks1.BookmarkDoubleClick
        OpenBookmark(BookmarkItem)
    End Sub

    ''' <summary>
    ''' Opens a new instance of the bookmark's form and calls its entry point. A ChildLinker
    ''' parameter gets a link to pLinker and a Form parameter gets frmMain; ARG fills the others in
    ''' order. An MdiChild gets frmMain as its parent first. The after-call runs unless the entry
    ''' point returned False or a DialogResult other than OK.
    ''' </summary>
    Private Sub OpenBookmark(ByVal b As Bookmark)
        Dim t As Type = Me.GetType.Assembly.GetType(Me.GetType.Namespace & "." & b.Form, False, True)
        If IsNothing(t) OrElse Not GetType(Form).IsAssignableFrom(t) Then
            manager.MsgBox("The form of """ & b.Title & """ does not exist.")
            Exit Sub
        End If

        ' ARG is a field, which BookmarkBL does not save, so a loaded bookmark takes the arguments
        ' of the shortcut it was made from.
        Dim Args() As String = b.ARG
        If IsNothing(Args) AndAlso Not IsNothing(ShortcutEntry(b.UID, b.Title)) Then Args = ShortcutEntry(b.UID, b.Title).ARG
        If IsNothing(Args) Then Args = New String() {}

        Dim m As MethodInfo = Nothing
        For Each mi As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.Instance)
            If String.Equals(mi.Name, b.Method, StringComparison.OrdinalIgnoreCase) AndAlso mi.GetParameters.Count(Function(p) Not IsFilledIn(p)) = Args.Length Then
                m = mi
                Exit For
            End If
        Next
        If IsNothing(m) Then
            manager.MsgBox("The form of """ & b.Title & """ cannot be opened with " & b.Method & ".")
            Exit Sub
        End If

        ' A list that is already open is brought to the front instead of opened twice.
        If b.FormType = FormTypeEnum.MdiChild AndAlso m.Name = "Show" Then
            For Each c As Form In frmMain.MdiChildren
                If c.GetType Is t Then
                    c.Activate()
                    Exit Sub
                End If
            Next
        End If

        Dim f As Form = CType(Activator.CreateInstance(t), Form)
        If b.FormType = FormTypeEnum.MdiChild Then f.MdiParent = frmMain
        Dim Values As New List(Of Object)
        Dim a As Integer = 0
        For Each p As ParameterInfo In m.GetParameters
            Dim pt As Type = ParamType(p)
            If pt Is GetType(ChildLinker) Then
                Values.Add(pLinker.AddChild(f))
            ElseIf pt Is GetType(Form) Then
                Values.Add(frmMain)
            ElseIf pt.IsEnum Then
                Values.Add([Enum].ToObject(pt, CInt(Args(a))))
                a += 1
            Else
                Values.Add(Convert.ChangeType(Args(a), pt))
                a += 1
            End If
        Next
        Dim Result As Object = m.Invoke(f, Values.ToArray)

        If String.IsNullOrEmpty(b.AfterCallClass) Then Exit Sub
        If TypeOf Result Is Boolean AndAlso Not CBool(Result) Then Exit Sub
        If TypeOf Result Is DialogResult AndAlso CType(Result, DialogResult) <> DialogResult.OK Then Exit Sub
        Dim Target As Form = Application.OpenForms(b.AfterCallClass)
        If Not IsNothing(Target) Then CallByName(Target, b.AfterCallMethod, CallType.Method)
    End Sub

    Private Shared Function ParamType(ByVal p As ParameterInfo) As Type
        Return If(p.ParameterType.IsByRef, p.ParameterType.GetElementType, p.ParameterType)
    End Function

    ''' <summary>
    ''' True for the parameters OpenBookmark fills in itself rather than from ARG.
    ''' </summary>
    Private Shared Function IsFilledIn(ByVal p As ParameterInfo) As Boolean
        Return ParamType(p) Is GetType(ChildLinker) OrElse ParamType(p) Is GetType(Form)
    End Function
#End Region

#Region "Shortcuts"
    ''' <summary>
    ''' The form, entry point and arguments a shortcut tag opens, as a bookmark; Nothing for the
    ''' tags that open a menu. The tags of the menu items (master_units … view_quickfind) are
    ''' the designer Tags of cmnuMasters and cmnuReports.
    ''' </summary>
    Private Function ShortcutEntry(ByVal Tag As String, ByVal Title As String) As Bookmark
        Dim b As New Bookmark With {.UID = Tag, .Title = Title, .FormType = FormTypeEnum.MdiChild, .ARG = New String() {}}
        Select Case Tag
            Case "new_inv" : b.Form = "frmInvoice" : b.Method = "Add"
            Case "new_rec" : b.Form = "frmReceipt" : b.Method = "Add"
            Case "new_pay" : b.Form = "frmPayment" : b.Method = "Add"
            Case "new_jour" : b.Form = "frmJournal" : b.Method = "Add"
            Case "new_payroll" : b.Form = "frmPayroll" : b.Method = "Add"
            Case "master_customers" : b.Form = "frmViewCustomer" : b.Method = "Show"
            Case "master_items" : b.Form = "frmViewItems" : b.Method = "Show"
            Case "master_accounts" : b.Form = "frmViewAccounts" : b.Method = "Show"
            Case "master_workers" : b.Form = "frmViewWorkers" : b.Method = "Show"
            Case "master_units" : b.Form = "frmViewunits" : b.Method = "Show"
            Case "master_locations" : b.Form = "frmViewLocations" : b.Method = "Show"
            Case "master_processes" : b.Form = "frmViewProcess" : b.Method = "Show"
            Case "master_msrforms" : b.Form = "frmViewMsrForms" : b.Method = "Show"
            Case "master_fy"
                b.Form = "frmViewFy" : b.Method = "SelectFy" : b.FormType = FormTypeEnum.Dialog
                b.AfterCallClass = "frmMain" : b.AfterCallMethod = "ReadCompanyMeta"
            Case "view_jobreg" : b.Form = "frmJobReg" : b.Method = "ShowReport"
            Case "view_quickfind" : b.Form = "frmJobReg" : b.Method = "ShowQuickFind"
            Case "view_vcreg" : b.Form = "frmVoucherRegister" : b.Method = "ShowReport"
            Case "view_accbook" : b.Form = "frmAccountBook" : b.Method = "ShowReport"
            Case "view_salesreg" : b.Form = "frmSalesRegister" : b.Method = "ShowReport"
            Case "view_receivables" : b.Form = "frmReceivables" : b.Method = "ShowReport"
            Case "cash_reg"
                ' The cash account's book for the company's current date.
                b.Form = "frmAccountBook" : b.Method = "OpenAccountByID"
                b.ARG = New String() {CInt(AccountsEnum.Cash).ToString, CInt(ReportPeriodEnum.Daily).ToString}
            Case "master_company"
                b.Form = "frmCompany" : b.Method = "EditCompany" : b.FormType = FormTypeEnum.Dialog
                b.AfterCallClass = "frmMain" : b.AfterCallMethod = "ReadCompanyMeta"
            Case "master_config" : b.Form = "frmConfig" : b.Method = "ShowDialog" : b.FormType = FormTypeEnum.Dialog
            Case "admin" : b.Form = "frmAdmin" : b.Method = "ShowDialog" : b.FormType = FormTypeEnum.Dialog
            Case Else
                Return Nothing
        End Select
        Return b
    End Function

    Private Sub Shortcuts1_ShortcutClick(ByVal itm As ListViewItem) Handles Shortcuts1.ShortcutClick
        SetBookmarkInfo(ShortcutEntry(CStr(itm.Tag), itm.Text.Trim))
    End Sub

    ''' <summary>
    ''' Double-click and Enter both come here.
    ''' </summary>
    Private Sub Shortcuts1_ShortcutDoubleClick(ByVal itm As ListViewItem) Handles Shortcuts1.ShortcutDoubleClick
        Select Case CStr(itm.Tag)
            Case "master_others"
                cmnuMasters.Show(Cursor.Position)
            Case "view_reports"
                cmnuReports.Show(Cursor.Position)
            Case Else
                Dim b As Bookmark = ShortcutEntry(CStr(itm.Tag), itm.Text.Trim)
                SetBookmarkInfo(b)
                If Not IsNothing(b) Then OpenBookmark(b)
        End Select
    End Sub

    Private Sub SubMenu_Click(sender As Object, e As EventArgs) Handles mnuUnits.Click, mnuLocations.Click, mnuProcesses.Click, mnuMsrForms.Click, mnuFinancialYears.Click, mnuSalesRegister.Click, mnuReceivables.Click, mnuQuickFind.Click
        Dim mnu As ToolStripItem = CType(sender, ToolStripItem)
        Dim b As Bookmark = ShortcutEntry(CStr(mnu.Tag), mnu.Text)
        SetBookmarkInfo(b)
        OpenBookmark(b)
    End Sub
#End Region

#Region "Linked forms"
    Private Sub pLinker_ChildNotifying(ByVal e As gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        Select Case e.TaskPerform
            Case gbLinker.gbTask.UpdateParentDG
                RefreshHighlights()
                ShowSalesChart()
            Case gbLinker.gbTask.OpenNewForm
                ' A voucher saved with "save and new" asks for a fresh form of its own type.
                Dim f As Form = CType(Activator.CreateInstance(e.Child.Form.GetType), Form)
                CallByName(f, "Add", CallType.Method, pLinker.AddChild(f))
            Case gbLinker.gbTask.BreakLink
                pLinker.RemoveChild(e.Child)
        End Select
    End Sub
#End Region

#Region "Quick invoice"
    Private Sub QuickInvoice1_SearchClick(ByVal InvoiceNumber As String) Handles QuickInvoice1.SearchClick
        Dim r As DataRow = Nothing
        If InvoiceNumber.Trim <> "" Then r = MyCompany.Database.InvoiceQuickInfoByVCNumber(InvoiceNumber.Trim, MyCompany.ActiveFY.id)
        QuickInvoice1.DataSource = r
        If IsNothing(r) Then
            ' Clearing the control keeps its last id, so "Show Invoice" would open that one.
            QuickInvoice1.InvoiceID = 0
            manager.MsgBox("Invoice not found.")
        Else
            QuickInvoice1.lblStatus.Text = String.Format(New gbColumnFormatter, "{0:IS}", r("JobStatus"))
        End If
    End Sub

    Private Sub QuickInvoice1_ShowInvoiceClick(ByVal ID As Integer) Handles QuickInvoice1.ShowInvoiceClick
        If ID = 0 Then Exit Sub
        Dim f As New frmInvoice
        Dim l As ChildLinker = pLinker.AddChild(f)
        l.ContentID = ID
        f.Edit(l)
    End Sub
#End Region

#Region "Highlights and chart"
    ''' <summary>
    ''' Called by frmMain after every company, date or year change: takes the company's database
    ''' afresh, builds the counter lines once, and reloads them and the chart.
    ''' </summary>
    Public Sub BuildHighlights()
        HL = New Highlights(MyCompany)
        HL.GenMethod = Highlights.StatMethod.DateWise
        If HighlightLabels.Count = 0 Then
            For i As Integer = 0 To HighlightCaptions.Length - 1
                ' Counters the job register has a filter for are links to it.
                Dim l As Label = If(IsNothing(HighlightReport(i)), New Label, New LinkLabel)
                l.AutoSize = True
                l.Tag = i
                If TypeOf l Is LinkLabel Then AddHandler CType(l, LinkLabel).LinkClicked, AddressOf Highlight_LinkClicked
                HighlightLabels.Add(l)
                pnlHighlights.Controls.Add(l)
            Next
        End If
        RefreshHighlights()
        ShowSalesChart()
    End Sub

    ''' <summary>
    ''' Counts again for the company's current date. Does nothing before BuildHighlights.
    ''' </summary>
    Public Sub RefreshHighlights()
        If IsNothing(HL) Then Exit Sub
        ' DateWise still reads Date2 for one counter, so both are set.
        HL.Date1 = MyCompany.Company.CurrentDate
        HL.Date2 = MyCompany.Company.CurrentDate
        HL.GenData()
        Dim Values() As Integer = {HL.NewBookings, HL.ItemNotAlloted, HL.itemWaiting,
            HL.TotDel, HL.DelReady, HL.DelNotReady, HL.ItemReadyNotDel,
            HL.TotalTrials, HL.TrialsDone, HL.TrialsNotDone,
            HL.TotalWorkDel, HL.WrkDelRecv, HL.WrlDelNotRecv}
        For i As Integer = 0 To HighlightLabels.Count - 1
            HighlightLabels(i).Text = HighlightCaptions(i) & " : " & Values(i)
        Next
    End Sub

    ''' <summary>
    ''' The job register filter that lists what counter i counts, for the company's current date;
    ''' Nothing where the register has no such filter.
    ''' </summary>
    Private Function HighlightReport(ByVal i As Integer) As gbReport
        ' A new report covers the current date, under process, with every status.
        Dim r As New gbReport(MyCompany)
        r.ReportTitle = "Job Register"
        Select Case i
            Case 0
                r.DateLoockUp = LookUpDateEnum.InvoiceDate
            Case 1, 2
                ' Booked lines whose running process has no worker.
                r.DateLoockUp = LookUpDateEnum.InvoiceDate
                r.AccountID = 0
            Case 3, 4, 5, 6
                r.DateLoockUp = LookUpDateEnum.DeliveryDateToCustomer
                If i = 4 OrElse i = 6 Then r.JobCardStatus = JobCardStatusEnum.Done
                If i = 5 Then r.JobCardStatus = JobCardStatusEnum.NotDone
                If i = 6 Then r.DelSatus = DeliveryStatusEnum.NotDeliverd
            Case 7, 8, 9
                r.DateLoockUp = LookUpDateEnum.TrialDate
                If i = 8 Then r.TrialSatus = TrialStatusEmum.Done
                If i = 9 Then r.TrialSatus = TrialStatusEmum.Notdone
            Case 11
                r.DateLoockUp = LookUpDateEnum.DeliveryDateByWorker
                r.ProcessStatus = ProcessStatusEnum.Finished
            Case 12
                r.DateLoockUp = LookUpDateEnum.DeliveryDateByWorker
            Case Else
                Return Nothing
        End Select
        ' As in Highlights, these two look back two months from the current date.
        If i = 2 OrElse i = 6 Then r.StartDate = r.EndDate.AddMonths(-2)
        Return r
    End Function

    Private Sub Highlight_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Dim f As New frmJobReg
        f.ShowReport(frmMain, HighlightReport(CInt(CType(sender, Control).Tag)))
    End Sub

    ''' <summary>
    ''' Sales of the active financial year by month, or of every year.
    ''' </summary>
    Private Sub ShowSalesChart()
        With SalesChart1
            .YValueMembers = "TotalSales"
            If .ReportType = SalesChart.ReportEnum.YearlyStats Then
                .XValueMember = "BookName"
                .Datasource = MyCompany.Database.YearlyStats(MyCompany.ActiveFY.id)
            Else
                .XValueMember = "Month"
                .Datasource = MyCompany.Database.MonthlyStats(MyCompany.ActiveFY.id)
            End If
        End With
    End Sub

    Private Sub SalesChart1_ReportType_Changed() Handles SalesChart1.ReportType_Changed
        ' The chart raises this from its own Load too; before BuildHighlights there is no company.
        If Not IsNothing(HL) Then ShowSalesChart()
    End Sub
#End Region

End Class
