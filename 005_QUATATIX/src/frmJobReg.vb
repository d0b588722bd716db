' Lists job items in a grid and lets a user allot them to workers, collect finished work, mark
' items delivered or trial done, and print the register or allotment slips. ShowReport or
' ShowQuickFind sets Rpt. Config then builds Rpt.SQL from the Rpt* fragment functions, and
' ExecuteReport loads Rpt.Table into BS, which feeds dgRecords. A change of current row in BS
' fills the detail labels and the child-process grid through ItemChanged. The allot, collect and
' slip actions share one BatchJobAllotment, which is replaced whenever a worker is picked or the
' tab changes. Every action that changes data calls ExecuteReport again to reload the rows.
Imports System.Xml.Linq
Imports Stimulsoft.Report
Imports QUATATIX.bradeRix.Common

Public Class frmJobReg

    ''' <summary>
    ''' Declared WithEvents so that BS_CurrentItemChanged receives its current-item changes. Every
    ''' load, from quick find or from the query, points it at Rpt.Table.
    ''' </summary>
    Private WithEvents BS As New BindingSource
    ''' <summary>
    ''' Set once by GetFormConfig in the constructor; Print takes the report template path from it.
    ''' </summary>
    Private MyConfig As JobRegisterConfiguration
    ''' <summary>
    ''' Key under which this form's configuration is stored in and read from the Forms workspace.
    ''' </summary>
    Private Const UID As String = "32200"

    Private Sub GetFormConfig()
        ' Reads the stored configuration for UID and casts it to JobRegisterConfiguration.
        MyConfig = CType(gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(JobRegisterConfiguration)), JobRegisterConfiguration)
        ' When nothing is stored yet, a default configuration is created and saved at once, so
        ' later opens find it and MyConfig is never Nothing after this call.
        If IsNothing(MyConfig) Then
            MyConfig = New JobRegisterConfiguration
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The configuration is loaded before the grids are built, so MyConfig is ready for Print
        ' whichever Show method runs next.
        GetFormConfig()
        ' Columns for all four grids are created while layout is suspended, so each grid lays out
        ' once instead of once per added column.
        Me.SuspendLayout()
        dgRecords.SuspendLayout()
        dgvJobRegisterColumns.CreateColumns(dgRecords)
        dgvJobRegisterColumns.CreateColumnsDgChildProcess(dgChildProcess)
        dgvJobRegisterColumns.CreateColumnsDgAllotments(dgAllotment)
        dgvJobRegisterColumns.CreateColumnsDgCollections(dgCollection)

        dgRecords.ResumeLayout(False)
        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' The report settings every method reads. ShowReport and ShowQuickFind assign it, and whether
    ''' its SQL is Nothing decides which path ExecuteReport takes.
    ''' </summary>
    Private Rpt As gbReport

    ''' <summary>
    ''' Quick-find entry point. On OK the matching rows are loaded before the form is shown as a
    ''' maximized MDI child of Parn. On any other result the form is disposed without ever being
    ''' shown.
    ''' </summary>
    Public Sub ShowQuickFind(ByVal Parn As Form)

        Rpt = New gbReport(MyCompany)
        Rpt.AccountName = "Account Book"
        Rpt.ReportTitle = "Job Register"
        Rpt.ReportPeriod = MyCompany.SysConfig.Item(SysConfigEnum.DateSearchField).IntVal
        ' Supplies the customer list the dialog uses for its customer lookup.
        QuickFindReportDialog1.CustomersDatasource = MyCompany.Database.CustomerSelect()
        If QuickFindReportDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            QuickFindRows()
            Me.MdiParent = Parn
            Me.Show()
            Me.WindowState = FormWindowState.Maximized
        Else
            Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The rows of the quick find's answer; ExecuteReport reads them again while the register has
    ''' no filter of its own (Rpt.SQL is Nothing).
    ''' </summary>
    Private Sub QuickFindRows()
            ' Each case fills Rpt.Table and then binds it through BS. The InvoiceBarcode case
            ' queries by the same ReportConfig.InvoiceNumber value as the InvoiceNumber case. Any
            ' other LookIN value leaves the grid as it is.
            Select Case QuickFindReportDialog1.ReportConfig.LookIN
                Case QuickFindLookINEnum.InvoiceNumber
                    MyCompany.Database.VoucherItemSelectByInvoiceNumber(Rpt.Table, QuickFindReportDialog1.ReportConfig.InvoiceNumber)
                    BS.DataSource = Rpt.Table
                    dgRecords.DataSource = BS

                Case QuickFindLookINEnum.InvoiceBarcode
                    MyCompany.Database.VoucherItemSelectByInvoiceNumber(Rpt.Table, QuickFindReportDialog1.ReportConfig.InvoiceNumber)
                    BS.DataSource = Rpt.Table
                    dgRecords.DataSource = BS

                Case QuickFindLookINEnum.CustomerInformation
                    MyCompany.Database.VoucherItemSelectByA_AccId(Rpt.Table, QuickFindReportDialog1.ReportConfig.CustomerID)
                    BS.DataSource = Rpt.Table
                    dgRecords.DataSource = BS

            End Select
    End Sub

    ''' <summary>
    ''' Settings-dialog entry point. Config opens the dialog and stores its result in this form's
    ''' DialogResult, which is read right after it returns.
    ''' </summary>
    Public Sub ShowReport(ByVal Parn As Form)

        Rpt = New gbReport(MyCompany)
        Rpt.ReportTitle = "Job Register"
        Rpt.ReportPeriod = MyCompany.SysConfig.Item(SysConfigEnum.DateSearchField).IntVal
        Me.Config()


        ' OK means the query has already run inside Config. Otherwise the form is disposed and
        ' focus goes back to the parent.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.MdiParent = Parn
            Me.Show()
            Me.WindowState = FormWindowState.Maximized
        Else
            Dispose()
            Parn.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Entry point for a caller that already holds filled-in settings. No dialog is shown: the
    ''' WHERE text is rebuilt from r's fields and the query runs at once.
    ''' </summary>
    Public Sub ShowReport(ByVal Parn As Form, ByVal r As gbReport)

        Rpt = r
        ' Cleared first so the fragments below start from an empty string rather than from any
        ' earlier text.
        Rpt.SQL = ""
        ' Uses the same fragment order as Config, so both entry points produce the same filter
        ' text for the same settings.
        Rpt.SQL = Rpt.SQL + RptDateLookUp(Rpt.DateLoockUp) + RptPrioirty(Rpt.Prioirty) + RptJobCardStatus(Rpt.JobCardStatus) + RptProcessLookUp(Rpt.Process) + RptWorkerLookUp(Rpt.AccountID) + RptDelStatus(Rpt.DelSatus) + RptTrial(Rpt.TrialSatus)
        ExecuteReport()
        Me.MdiParent = Parn
        Me.Show()
        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' This runs per cell. The raw values are replaced by text from gbColumnFormatter.
    ''' </summary>
    Private Sub dgRecords_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgRecords.CellFormatting
        ' Each cell of a priority 2 row takes the colours as it is formatted. Under Mono the rows
        ' made for a report run again can share one row style, and a row style set here reached
        ' the other rows.
        If dgRecords.Grid.Rows(e.RowIndex).DataBoundItem("priority") = priorityEnum.Urgent Then
            e.CellStyle.BackColor = Drawing.Color.FromArgb(255, 204, 204)
            e.CellStyle.ForeColor = Drawing.Color.FromArgb(102, 51, 0)
        End If
        ' Only these three columns have their value replaced. Every other column shows the raw
        ' bound value. An urgent row's priority cell gets both the colours and the formatted text.
        Select Case dgRecords.Grid.Columns(e.ColumnIndex).Name

            Case "isCompleted"
                e.Value = String.Format(New gbColumnFormatter, "{0:IS}", e.Value)

            Case "isDelivered"
                e.Value = String.Format(New gbColumnFormatter, "{0:DS}", e.Value)

            Case "priority"

                e.Value = String.Format(New gbColumnFormatter, "{0:PR}", e.Value)

        End Select
    End Sub


    Private Sub txtReportPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dgRecords_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgRecords.Disposed

    End Sub

    Private Sub dgRecords_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgRecords.DragOver

    End Sub

    Private Sub dgRecords_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles dgRecords.GiveFeedback
    End Sub

    ''' <summary>
    ''' Opens the work-allocation dialog for the current row's pkid. Rows reload only when it
    ''' returns InsertOK, so a cancelled dialog costs no query. The early exit covers an empty grid,
    ''' which has no current row.
    ''' </summary>
    Private Sub dgRecords_GridDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgRecords.GridDoubleClick
        If IsNothing(dgRecords.Grid.CurrentRow) Then Exit Sub
        Dim R As DataRowView = dgRecords.Grid.CurrentRow.DataBoundItem
        Dim ID As Integer = R.Item("pkid")
        If frmWorkAllocation.ShowAssign(ID) = MasterStatus.InsertOK Then ExecuteReport()
    End Sub

    ''' <summary>
    ''' ConfigReport edits Rpt in place and returns the dialog result. The result is kept in the
    ''' form's DialogResult so that ShowReport can test it after this call.
    ''' </summary>
    Private Sub Config()
        DialogResult = frmConfigJobRegister.ConfigReport(Rpt)
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Resetting to "" stops repeated Generate clicks from stacking fragments. It also
            ' makes SQL non-Nothing, so ExecuteReport now takes the query path and not the
            ' quick-find path.
            Rpt.SQL = ""
            ' The date fragment comes first and has no leading "and"; every other non-blank
            ' fragment starts with " and ". Example: InvoiceDate, Urgent, and Any, 0 or -1 for the
            ' rest gives " VoucherItem.VoucherDate   between @date1 and @date2 and
            ' Voucher.Priority=2 " followed by single spaces.
            Rpt.SQL = Rpt.SQL + RptDateLookUp(Rpt.DateLoockUp) + RptPrioirty(Rpt.Prioirty) + RptJobCardStatus(Rpt.JobCardStatus) + RptProcessLookUp(Rpt.Process) + RptWorkerLookUp(Rpt.AccountID) + RptDelStatus(Rpt.DelSatus) + RptTrial(Rpt.TrialSatus)
            ExecuteReport()
        End If
    End Sub

    ''' <summary>
    ''' Reopens the settings dialog over the open register. Cancelling leaves the current rows
    ''' untouched.
    ''' </summary>
    Private Sub GbButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click
        Config()
    End Sub

    ''' <summary>
    ''' The single reload point for the register. With no SQL (a quick-find session) it repeats the
    ''' quick-find lookup. Otherwise it runs the advance-report query with the fragment, the report
    ''' dates and the process status, then rebinds the grid.
    ''' </summary>
    Private Sub ExecuteReport()
        If IsNothing(Rpt.SQL) Then QuickFindRows() : Exit Sub

        manager.DoubleBuffered(dgRecords.Grid, True)
        lblPeriod.Text = manager.ReportTitle(Rpt, False)
        ' Rpt.Table is refilled in place, and the same table is handed back to BS on the next
        ' line.
        MyCompany.Database.VoucherItemAdvanceReport(Rpt.Table, Rpt.SQL, Rpt.StartDate, Rpt.EndDate, Rpt.ProcessStatus)
        BS.DataSource = Rpt.Table
        dgRecords.DataSource = BS
        dgRecords.Focus()

    End Sub

    ''' <summary>
    ''' Builds the first condition of the filter, which is why it has no leading "and". For the
    ''' three process dates the table depends on ProcessStatus: Finished uses VoucherItemProcess,
    ''' and any other status uses RunningProcess. An unknown lookup gives an empty fragment.
    ''' </summary>
    Private Function RptDateLookUp(ByVal val As LookUpDateType) As String
        Select Case val
            Case LookUpDateType.InvoiceDate
                Return " VoucherItem.VoucherDate   between @date1 and @date2"
            Case LookUpDateType.DeliveryDate
                Return " VoucherItem.DeliveredDate   between @date1 and @date2"
            Case LookUpDateType.FinalDeliveryDate
                Return " Voucher.DeliveryDate  between @date1 and @date2 "

            Case LookUpDateType.TrialDate
                Return " VoucherItem.TrialDate   between @date1 and @date2"
            Case LookUpDateType.WorkerStartDate
                If Rpt.ProcessStatus = ProcessStatusEnum.Finished Then
                    Return " VoucherItemProcess.WorkerDelDate  between @date1 and @date2 "
                Else
                    Return " RunningProcess.WorkerDelDate  between @date1 and @date2 "
                End If
            Case LookUpDateType.AllotmentDate
                If Rpt.ProcessStatus = ProcessStatusEnum.Finished Then
                    Return " VoucherItemProcess.AssignDate  between @date1 and @date2 "
                Else
                    Return " RunningProcess.AssignDate  between @date1 and @date2 "
                End If
            Case LookUpDateType.CompletedDate
                If Rpt.ProcessStatus = ProcessStatusEnum.Finished Then
                    Return " VoucherItemProcess.CompletedDate  between @date1 and @date2 "
                Else
                    Return " RunningProcess.CompletedDate  between @date1 and @date2 "
                End If
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Any returns a blank fragment; the stored priority is the priorityEnum value.
    ''' </summary>
    Private Function RptPrioirty(ByVal Pre As priorityEnum) As String
        ' Normal filters on Voucher.Priority=1 and Urgent on 2. The fragment begins with " and ",
        ' so it attaches to the date condition before it.
        Select Case Pre
            Case priorityEnum.Any
                Return " "
            Case priorityEnum.Normal
                Return " and Voucher.Priority=1 "
            Case priorityEnum.Urgent
                Return " and Voucher.Priority=2 "
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Done filters on TrialDone=1 and Notdone on 2. Any adds only a space.
    ''' </summary>
    Private Function RptTrial(ByVal t As TrialStatusEmum) As String
        Select Case t
            Case TrialStatusEmum.Any
                Return " "
            Case TrialStatusEmum.Done
                Return " and VoucherItem.TrialDone=1 "
            Case TrialStatusEmum.Notdone
                Return " and VoucherItem.TrialDone=2 "
            Case Else
                Return ""
        End Select

    End Function


    ''' <summary>
    ''' NotDone filters on isCompleted=1 and Done on 2; the order is the reverse of the enum names'
    ''' order in RptTrial. Any adds only a space.
    ''' </summary>
    Private Function RptJobCardStatus(ByVal JS As JobCardStatusEnum) As String
        Select Case JS
            Case JobCardStatusEnum.Any
                Return " "
            Case JobCardStatusEnum.NotDone
                Return " and VoucherItem.isCompleted=1 "
            Case JobCardStatusEnum.Done
                Return " and VoucherItem.isCompleted=2 "
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' A worker id of -1 means no worker filter. Otherwise the id is appended as text, and the
    ''' table depends on ProcessStatus. Example: "15" with UnderProcess gives " and
    ''' RunningProcess.workerId=15", and any other status gives VoucherItemProcess.workerId=15.
    ''' </summary>
    Private Function RptWorkerLookUp(ByVal wrk As String) As String
        Select Case wrk
            Case -1
                Return " "
            Case Else
                If Rpt.ProcessStatus = ProcessStatusEnum.UnderProcess Then
                    Return " and RunningProcess.workerId=" + wrk
                Else
                    Return " and VoucherItemProcess.workerId=" + wrk
                End If

        End Select
    End Function

    ''' <summary>
    ''' A process id of 0 means all processes. Example: 3 with a status other than UnderProcess
    ''' gives " and VoucherItemProcess.ProcessId=3".
    ''' </summary>
    Public Function RptProcessLookUp(ByVal Prc As Integer) As String
        Select Case Prc
            Case 0
                Return " "
            Case Else
                If Rpt.ProcessStatus = ProcessStatusEnum.UnderProcess Then
                    Return " and RunningProcess.ProcessId=" & Prc
                Else
                    Return " and VoucherItemProcess.ProcessId=" & Prc
                End If

        End Select
    End Function


    ''' <summary>
    ''' NotDeliverd filters on isDelivered=1 and Deliverd on 2. Any adds only a space.
    ''' </summary>
    Private Function RptDelStatus(ByVal DS As DeliveryStatusEnum) As String
        Select Case DS
            Case DeliveryStatusEnum.Any
                Return " "
            Case DeliveryStatusEnum.NotDeliverd
                Return " and VoucherItem.isDelivered=1 "
            Case DeliveryStatusEnum.Deliverd
                Return " and VoucherItem.isDelivered=2 "
            Case Else
                Return ""
        End Select
    End Function

    Private Sub txtStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs on every close path, including cmdCancel. The dashboard highlights are refreshed before
    ''' this instance is disposed, so a closed register is never shown again.
    ''' </summary>
    Private Sub frmJobReg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        frmDashboard.RefreshHighlights()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Home and End move BS itself. That moves the grid's current row and, through
    ''' CurrentItemChanged, refreshes the detail labels.
    ''' </summary>
    Private Sub frmJobReg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Home
                BS.MoveFirst()
            Case Keys.End
                BS.MoveLast()

        End Select
    End Sub

    ''' <summary>
    ''' Allowing drops on the allotment grid is what lets rows dragged from dgRecords reach
    ''' GridDragEnter and GridDragDrop.
    ''' </summary>
    Private Sub frmJobReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgRecords.HidePanel()

        dgAllotment.Grid.AllowDrop = True
        BindWorkers()
    End Sub

    ''' <summary>
    ''' The worker picker's value member is PkID, which is kept as a hidden column. Every later
    ''' SelectedItem("pkid") lookup depends on that column being present.
    ''' </summary>
    Private Sub BindWorkers()
        txtActiveWorker.Columns.Clear()
        ' Name and Mobile use the LIKEx search method and Acc Code uses StartsWith. Only these
        ' three columns are visible.
        txtActiveWorker.Columns.Add("title", "Name", True, True, 0, gbDgvComboColumn.SearchMethodEmum.LIKEx)
        txtActiveWorker.Columns.Add("mobile", "Mobile", True, True, 2, gbDgvComboColumn.SearchMethodEmum.LIKEx)
        txtActiveWorker.Columns.Add("code", "Acc Code", True, True, 3, gbDgvComboColumn.SearchMethodEmum.StartsWith)

        txtActiveWorker.Columns.Add("PkID", "id", False, False, 5, gbDgvComboColumn.SearchMethodEmum.LIKEx)
        txtActiveWorker.DisplayMember = "title"
        txtActiveWorker.ValueMember = "PkID"

        txtActiveWorker.DataSource = MyCompany.Database.WorkerSelectAll()
        txtActiveWorker.Records.Columns("title").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells


        ' The selected location id is passed on when batches are built and when collected work is
        ' finished.
        txtLocations.ComboBox.DataSource = MyCompany.Database.LocationsSelectAll()
        txtLocations.ComboBox.DisplayMember = "title"
        txtLocations.ComboBox.ValueMember = "id"
    End Sub
    Public Sub QuickFind()
    End Sub

    Private Sub cmdQuickFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Closing, not disposing, so FormClosing refreshes the highlights.
        Me.Close()
    End Sub

    ''' <summary>
    ''' With default cursors off, the cursor set here stays in place while a drag is in progress.
    ''' DoDragDrop allows All effects, but the allotment grid answers Copy, which has no Move bit.
    ''' So over that grid the plain default cursor shows.
    ''' </summary>
    Private Sub dgRecords_GridGiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles dgRecords.GridGiveFeedback

        Debug.Print("fired gf")
        e.UseDefaultCursors = False

        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = JobDragCursor
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Enter on a row works the same way as a double-click: allocation dialog, then a reload on
    ''' InsertOK.
    ''' </summary>
    Private Sub dgRecords_GridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgRecords.GridKeyDown

        If e.KeyCode = Keys.Enter Then
            If IsNothing(dgRecords.Grid.CurrentRow) Then Exit Sub
            Dim R As DataRowView = dgRecords.Grid.CurrentRow.DataBoundItem
            Dim ID As Integer = R.Item("pkid")
            If frmWorkAllocation.ShowAssign(ID) = MasterStatus.InsertOK Then ExecuteReport()
        End If
    End Sub

    ''' <summary>
    ''' Press position recorded by GridMouseDown, and the origin GridMouseMove measures drag
    ''' distance from.
    ''' </summary>
    Private MouseDownPos As Point
    Dim JobDragCursor As Cursor
    Private Sub dgRecords_GridMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgRecords.GridMouseDown
        MouseDownPos = e.Location

    End Sub

    ''' <summary>
    ''' A drag starts only while the left button is held and the pointer has moved at least the
    ''' double-click size on either axis. Example: with a 4 by 4 size, a move of 3 right and 1 down
    ''' stays a click, while 4 right starts a drag. The payload is the SelectedRows collection,
    ''' which the drop handler reads back by type.
    ''' </summary>
    Private Sub dgRecords_GridMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgRecords.GridMouseMove
        If (e.Button And MouseButtons.Left) <> 0 Then
            Dim deltaX As Integer = e.X - MouseDownPos.X
            Dim deltaY As Integer = e.Y - MouseDownPos.Y
            If (Math.Abs(deltaX) >= SystemInformation.DoubleClickSize.Width _
            OrElse Math.Abs(deltaY) >= SystemInformation.DoubleClickSize.Height) Then

                dgRecords.Grid.DoDragDrop(dgRecords.Grid.SelectedRows, DragDropEffects.All)
            End If
        End If
    End Sub

    Private Sub dgRecords_Invalidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles dgRecords.Invalidated

    End Sub

    Private Sub dgRecords_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgRecords.KeyDown

    End Sub

    Private Sub dgRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgRecords.Load

    End Sub

    ''' <summary>
    ''' Builds a data set of three tables: JobReport for the title and dates, Jobs with the register
    ''' rows, and company. It loads the template from MyConfig.ReportPath and then previews or
    ''' prints. The table names must match what the template expects.
    ''' </summary>
    Public Sub Print(ByVal WithPreview As Boolean)

        Dim l As New JobReport
        l.ReportName = Rpt.ReportTitle
        l.StartDate = Rpt.StartDate
        l.EndDate = Rpt.EndDate
        Dim dr As DataRow

        'FILLING REPORT OBJECT
        Dim ds As New DataSet
        ' Constraints are off so that rows imported from Rpt.Table are not checked against keys or
        ' relations in the new set.
        ds.EnforceConstraints = False
        ds.Tables.Add(l.ToTable("JobReport"))
        ' Clone copies only the schema. The loop below copies each row with ImportRow, keeping its
        ' values. Tables are then renamed by position, so the order of the Add calls matters.
        ds.Tables.Add(Rpt.Table.Clone())
        ds.Tables(1).TableName = "Jobs"

        For Each dr In Rpt.Table.Rows
            ds.Tables(1).ImportRow(dr)
        Next

        'add company 
        Dim col As New List(Of company)
        Call col.Add(MyCompany.Company)
        ds.Tables.Add(manager.ConvertToDataTable(Of company)(col))
        ds.Tables(2).TableName = "company"

        ' The template is loaded, compiled, and only then given the data. Preview opens with
        ' frmMain as owner; otherwise it prints directly.
        Dim rp As New Stimulsoft.Report.StiReport
        rp.Load(MyConfig.ReportPath)
        rp.Compile()
        rp.RegData(ds)
        If WithPreview Then
            rp.Show(frmMain)
        Else
            rp.Print()
        End If

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click


        Print(WithPreview:=True)

    End Sub


    Private Sub BS_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BS.CurrentItemChanged
        ' BS.Current is Nothing when the list is empty, and ItemChanged then clears the panels.
        Dim R As System.Data.DataRowView = CType(BS.Current, System.Data.DataRowView)
        ItemChanged(R)

    End Sub
    ''' <summary>
    ''' Resets the detail labels and unbinds the child-process list for a list with no current row.
    ''' </summary>
    Private Sub ClearPanels()
        lblRecords.Text = "Record # 0 "
        lblAllotmentDate.Text = ""
        lblCompleted.Text = ""
        lblTrialStatus.Text = ""
        lblFinalDelDate.Text = ""
        lblFinalLocation.Text = ""
        BsChildProcess.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Fills the detail labels for the current row. Example: a row at index 4 of 10 shows "Record #
    ''' 5 of 10". Each change of row also runs a balance query for the row's A_AccID, from
    ''' SysOpBalDate to the company's current date, and reloads the child processes.
    ''' </summary>
    Private Sub ItemChanged(ByVal R As System.Data.DataRowView)
        If IsNothing(R) Then
            ClearPanels()
            Exit Sub
        End If
        lblRecords.Text = "Record # " & (BS.IndexOf(R) + 1) & " of " & BS.Count
        lblAllotmentDate.Text = "Assign  Date : " & R.Item("AssignDate")
        lblCompleted.Text = "Completed  Date : " & R.Item("CompletedDate")
        ' Only Yes shows as done. Any other value, No included, shows as not done.
        If R.Item("TrialDone") = YesNoEnum.Yes Then
            lblTrialStatus.Text = "Trial : Done"
        Else
            lblTrialStatus.Text = "Trial : Not done"
        End If
        ' The delivered date is shown only when isDelivered equals Deliverd. Any other value shows
        ' "Not Delivered".
        If R.Item("isDelivered") = DeliveryStatusEnum.Deliverd Then
            lblFinalDelDate.Text = "Delivered Date : " & R.Item("DeliveredDate")
        Else
            lblFinalDelDate.Text = "Not Delivered"
        End If
        lblFinalLocation.Text = "Final Location : " & R.Item("FinalLocation")
        Dim Y As Decimal = MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, MyCompany.Company.CurrentDate, R.Item("A_AccID"))
        lblBalance.Text = "Balance :" + manager.GetBalanceWithCur(Y)
        ShowChildPrcoess(R("pkid"))

    End Sub
    ''' <summary>
    ''' Refilled by VoucherItemProcessChild for each current row. BsChildProcess is recreated each
    ''' time and bound to dgChildProcess.
    ''' </summary>
    Dim ChildProcess As DataTable
    Private BsChildProcess As New BindingSource
    Private Sub ShowChildPrcoess(ByVal lid As Long)

        ' Child processes are loaded and the lower panel is shown only for UnderProcess reports.
        ' For any other status the panel is collapsed and its grid is not reloaded.
        If Rpt.ProcessStatus = ProcessStatusEnum.UnderProcess Then
            MyCompany.Database.VoucherItemProcessChild(ChildProcess, lid)
            BsChildProcess = New BindingSource
            BsChildProcess.DataSource = ChildProcess
            dgChildProcess.DataSource = BsChildProcess
            dgChildProcess.HidePanel()
            cnrRecords.Panel2Collapsed = False
        Else
            cnrRecords.Panel2Collapsed = True
        End If


    End Sub

    ''' <summary>
    ''' Opens the invoice of the current row: a new invoice form is registered through the dashboard
    ''' linker, given the row's VcID as its content id, and opened with Edit.
    ''' </summary>
    Private Sub OpenInvoiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenInvoice.Click
        If IsNothing(dgRecords.Grid.CurrentRow) Then Exit Sub
        Dim r As DataRowView = CType(dgRecords.Grid.CurrentRow.DataBoundItem, DataRowView)
        Dim vc As Integer = r.Item("VcID")
        Dim fr As New frmInvoice
        Dim l As ChildLinker = frmDashboard.pLinker.AddChild(fr)
        l.ContentID = vc
        fr.Edit(l, False)

    End Sub

    Private Sub dgChildProcess_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgChildProcess.DragDrop
    End Sub

    Private Sub dgChildProcess_GridMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgChildProcess.GridMouseDown

    End Sub

    Private Sub dgChildProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgChildProcess.Load
    End Sub

    Private Sub dgChildProcess_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgChildProcess.MouseDown
    End Sub

    Private Sub cmdcmdJobAlloted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdcmdJobAlloted_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    End Sub

    Private Sub pnlWorkerDropBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlWorkerDropBox.DragDrop
    End Sub

    Private Sub pnlWorkerDropBox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlWorkerDropBox.DragEnter
    End Sub

    Private Sub pnlWorkerDropBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlWorkerDropBox.Paint
    End Sub

    Private Sub lblDelDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuOpenInvoice.MouseDown
    End Sub

    Private Sub dgAllotment_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles dgAllotment.GiveFeedback

    End Sub

#Region "Active work"

    ''' <summary>
    ''' Adds the selected register rows to the pending batch. It needs a batch, which exists only
    ''' after a worker is picked or the tab changes. Example: of three selected rows, one already in
    ''' the batch and one with workerId 7 each raise a message, and only the row with workerId 0 is
    ''' added.
    ''' </summary>
    Private Sub SendToActiveWorker()

        If IsNothing(BatchJobAllotment) Then
            manager.MsgBox("Please select active worker!", MsgBoxStyle.OkOnly, "")
            Exit Sub
        End If


        Dim mySelectedRows As DataGridViewSelectedRowCollection = dgRecords.Grid.SelectedRows
        Dim r As DataGridViewRow
        Dim msg As String
        For Each r In mySelectedRows
            If Not BatchJobAllotment.isProcessExsits(r.DataBoundItem("PkID")) Then
                If r.DataBoundItem("workerId") > 0 Then
                    ' Converting the XElement to String gives its text content, which is the
                    ' format pattern filled in below.
                    Dim xstr As New XElement("c", "Invoice #{0} , Item {1} is already allocated to {2}!")
                    msg = xstr
                    manager.MsgBox(String.Format(msg, r.DataBoundItem("VCNumber"), r.DataBoundItem("ItemName"), r.DataBoundItem("CurrentWorker")), MsgBoxStyle.OkOnly, "")
                Else
                    ' New entries take the company's current date and the selected worker's PkID.
                    BatchJobAllotment.AddFromDataRowView(r.DataBoundItem, MyCompany.Company.CurrentDate, txtActiveWorker.SelectedItem("Pkid"))
                End If
            Else
                Dim xstr As New XElement("c", "Invoice #{0} , Item {1} is already added!")
                msg = xstr
                manager.MsgBox(String.Format(msg, r.DataBoundItem("VCNumber"), r.DataBoundItem("ItemName")), MsgBoxStyle.OkOnly, "")

            End If
        Next
        ' Clearing isAlloted after a change means allotment slips cannot print until Allot All
        ' runs for the changed batch.
        dgRecords.Grid.ClearSelection()
        BatchJobAllotment.isAlloted = False

    End Sub


    ''' <summary>
    ''' Drop handler for the allotment grid. It applies the same rules as SendToActiveWorker: rows
    ''' already in the batch and rows whose workerId is above 0 are reported and skipped, and the
    ''' rest are added with the company's current date and the selected worker. Like
    ''' SendToActiveWorker, it sets isAlloted to False.
    ''' </summary>
    Private Sub GbDataGrid1_GridDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgAllotment.GridDragDrop
        ' Reads the rows back by the same collection type that GridMouseMove passed to DoDragDrop.
        Dim mySelectedRows As DataGridViewSelectedRowCollection = e.Data.GetData(GetType(DataGridViewSelectedRowCollection))
        Dim r As DataGridViewRow
        Dim msg As String
        For Each r In mySelectedRows
            If Not BatchJobAllotment.isProcessExsits(r.DataBoundItem("PkID")) Then
                If r.DataBoundItem("workerId") > 0 Then
                    Dim xstr As New XElement("c", "Invoice #{0} , Item {1} is already allocated to {2}!")
                    msg = xstr
                    manager.MsgBox(String.Format(msg, r.DataBoundItem("VCNumber"), r.DataBoundItem("ItemName"), r.DataBoundItem("CurrentWorker")), MsgBoxStyle.OkOnly, "")
                Else
                    BatchJobAllotment.AddFromDataRowView(r.DataBoundItem, MyCompany.Company.CurrentDate, txtActiveWorker.SelectedItem("Pkid"))
                End If
            Else
                Dim xstr As New XElement("c", "Invoice #{0} , Item {1} is already added!")
                msg = xstr
                manager.MsgBox(String.Format(msg, r.DataBoundItem("VCNumber"), r.DataBoundItem("ItemName")), MsgBoxStyle.OkOnly, "")

            End If
        Next
        dgRecords.Grid.ClearSelection()
        BatchJobAllotment.isAlloted = False

    End Sub

    ''' <summary>
    ''' With no worker chosen the effect stays None, so the drop is refused and GridDragDrop does
    ''' not fire.
    ''' </summary>
    Private Sub GbDataGrid1_GridDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgAllotment.GridDragEnter
        If IsNothing(txtActiveWorker.SelectedItem) Then Exit Sub
        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub dgAllotment_GridDragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgAllotment.GridDragLeave
        ' Restores the form's cursor when a drag leaves the allotment grid.
        Cursor = Cursors.Default
    End Sub

    Private Sub GbDataGrid1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgAllotment.Load

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub cmdAllot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub cmdAllitAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllitAll.Click

    End Sub
    ''' <summary>
    ''' The pending JobAllotment list shared by adding, allotting, collecting and slip printing.
    ''' Picking a worker or changing tab replaces it with an empty one. Its isAlloted flag gates
    ''' slip printing and makes Allot All do nothing.
    ''' </summary>
    Private BatchJobAllotment As JobAllotmentBL

    Private Sub dgAllotment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgAllotment.Load

    End Sub

    ''' <summary>
    ''' The send item is enabled only when at least one row is selected and a worker is chosen.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If dgRecords.Grid.SelectedRows.Count < 1 Then Exit Sub
        If IsNothing(txtActiveWorker.SelectedItem) Then Exit Sub
        SendToActiveWorkerToolStripMenuItem.Enabled = True

    End Sub

    Private Sub cmdShowJobsFromWorker_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub
    ''' <summary>
    ''' Stays Nothing until a collection list has been built for a worker; ToolStripButton1 checks
    ''' for that.
    ''' </summary>
    Private BSCollection As BindingSource

    ''' <summary>
    ''' Lists the chosen worker's collections due on the company's current date, adds them to the
    ''' batch with the selected location, and binds the batch to the collection grid through a new
    ''' BindingSource.
    ''' </summary>
    Private Sub cmdTodayDelv_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTodayDelv.ButtonClick
        If IsNothing(txtActiveWorker.SelectedItem) Then
            manager.MsgBox("No Worker has been selected!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        Dim dt As DataTable
        ' The grid is unbound before the batch grows and rebound afterwards.
        dgCollection.DataSource = Nothing
        dt = MyCompany.Database.VoucherItemProcessBatchCollectionByWorkerDelDate(txtActiveWorker.SelectedItem("pkid"), MyCompany.Company.CurrentDate)
        BatchJobAllotment.AddBatchFromDataTable(dt, MyCompany.Company.CurrentDate, txtActiveWorker.SelectedItem("pkid"), txtLocations.ComboBox.SelectedValue)

        BSCollection = New BindingSource
        BSCollection.DataSource = BatchJobAllotment
        dgCollection.DataSource = BSCollection


    End Sub


    ''' <summary>
    ''' Picking a worker starts an empty batch, so pending rows from the previous worker are
    ''' dropped. The batch is bound to the grid of the open tab: 0 for allotment, 1 for delivery.
    ''' </summary>
    Private Sub txtActiveWorker_DataRowSelected(ByVal r As System.Data.DataRowView) Handles txtActiveWorker.DataRowSelected
        BatchJobAllotment = New JobAllotmentBL
        Select Case TabControl1.SelectedIndex
            Case 0 'Allotment
                dgAllotment.DataSource = BatchJobAllotment
            Case 1 'Delivery
                dgCollection.DataSource = BatchJobAllotment
        End Select
    End Sub

    Private Sub txtActiveWorker_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActiveWorker.TextChanged

    End Sub

    ''' <summary>
    ''' Switching tabs also starts an empty batch, so any rows not yet allotted or collected are
    ''' dropped.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        BatchJobAllotment = New JobAllotmentBL
        Select Case TabControl1.SelectedIndex
            Case 0 'Allotment
                dgAllotment.DataSource = BatchJobAllotment
            Case 1 'Delivery
                dgCollection.DataSource = BatchJobAllotment
        End Select
    End Sub
    Private Sub dgCollection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCollection.Load

    End Sub

    Private Sub cmdPrintAllotmentSlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintAllotmentSlip.Click

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Nothing is collected until a worker's deliveries are listed.
        If IsNothing(BSCollection) Then Exit Sub
        ' EndEdit commits any pending grid edit into the batch before BulkProcessFinish writes it
        ' with the selected location. The register then reloads.
        If manager.MsgBox("Are you sure?", MsgBoxStyle.YesNo, "") <> Windows.Forms.DialogResult.Yes Then Exit Sub
        BSCollection.EndEdit()
        BatchJobAllotment.BulkProcessFinish(MyCompany.Database, txtLocations.ComboBox.SelectedValue)
        ExecuteReport()
    End Sub


#End Region


    Private Sub ToolStrip2_ItemClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked
    End Sub

    Private Sub dgRecords_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgRecords.Load

    End Sub

    ''' <summary>
    ''' Confirmation comes before the row check. The current row is marked delivered on the
    ''' company's current date, and the register reloads so filters and labels reflect the change.
    ''' </summary>
    Private Sub MarkItemAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkItemAsToolStripMenuItem.Click
        If manager.MsgBox("Are you sure to mark delivered today?", MsgBoxStyle.YesNo, "") <> Windows.Forms.DialogResult.Yes Then Exit Sub
        If IsNothing(dgRecords.Grid.CurrentRow) Then Exit Sub
        Dim r As DataRowView = CType(dgRecords.Grid.CurrentRow.DataBoundItem, DataRowView)
        Dim lid As Integer = r.Item("pkid")
        MyCompany.Database.VoucherItemMarkAsDelivered(lid, MyCompany.Company.CurrentDate)
        ExecuteReport()

    End Sub

    ''' <summary>
    ''' Marks the current row's trial as done after confirmation, then reloads the register.
    ''' </summary>
    Private Sub MarkTiralDoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkTiralDoneToolStripMenuItem.Click
        If manager.MsgBox("Are you sure to mark trial done?", MsgBoxStyle.YesNo, "") <> Windows.Forms.DialogResult.Yes Then Exit Sub
        If IsNothing(dgRecords.Grid.CurrentRow) Then Exit Sub
        Dim r As DataRowView = CType(dgRecords.Grid.CurrentRow.DataBoundItem, DataRowView)
        Dim lid As Integer = r.Item("pkid")
        MyCompany.Database.VoucherItemMarkAsTrialDone(lid)
        ExecuteReport()

    End Sub

    ''' <summary>
    ''' Lists all of the chosen worker's collections, with no date limit, into the batch.
    ''' </summary>
    Private Sub cmdAllDlv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllDlv.Click
        If IsNothing(txtActiveWorker.SelectedItem) Then
            manager.MsgBox("No Worker has been selected!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        Dim dt As DataTable
        dt = MyCompany.Database.VoucherItemProcessBatchCollectionAll(txtActiveWorker.SelectedItem("pkid"))
        dgCollection.DataSource = Nothing
        BatchJobAllotment.AddBatchFromDataTable(dt, MyCompany.Company.CurrentDate, txtActiveWorker.SelectedItem("pkid"), txtLocations.ComboBox.SelectedValue)

        BSCollection = New BindingSource
        BSCollection.DataSource = BatchJobAllotment
        dgCollection.DataSource = BSCollection

    End Sub

    Private Sub bgPrintAllotmentSlips_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)


    End Sub

    ''' <summary>
    ''' Needs an allotted batch. Each JobAllotment gets its own report from the ALTB01 template, fed
    ''' with company, headers, measurements and attachments tables, and rendered. Each one is added
    ''' to a master report marked as rendered, which is rendered and shown once the loop ends.
    ''' </summary>
    Private Sub cmdPrintAllotmentSlip_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintAllotmentSlip.ButtonClick

        If IsNothing(BatchJobAllotment) OrElse Not BatchJobAllotment.isAlloted Then
            manager.MsgBox("Please first click 'Allot All Jobs'", MsgBoxStyle.OkOnly, "")
            Exit Sub
        End If

        Dim toSls As New Stimulsoft.Report.StiReport
        toSls.IsRendered = True


        For Each jbalt As JobAllotment In BatchJobAllotment
            Dim sls As New Stimulsoft.Report.StiReport()
            sls.Load("Default\Reports\ALTB01.mrt")
            RWM(sls)
            sls.Compile()

            Dim ds As New DataSet
            ds.EnforceConstraints = False
            'add company 
            Dim col As New List(Of company)
            Call col.Add(MyCompany.Company)
            ds.Tables.Add(manager.ConvertToDataTable(Of company)(col))
            ds.Tables(0).TableName = "company"
            Dim f1 As DataTable
            f1 = MyCompany.Database.AllotmentHeaders(jbalt.JobID, jbalt.ProcessID)
            ' The returned tables are added as copies because an ADO.NET DataTable can belong to
            ' only one DataSet. Names are set by position to match the template.
            ds.Tables.Add(f1.Copy)
            ds.Tables(1).TableName = "headers"

            Dim m As DataTable
            m = MyCompany.Database.AllotmentMeasurements(jbalt.JobID)
            ds.Tables.Add(m.Copy)
            ds.Tables(2).TableName = "measurements"

            sls.RegData(ds)

            Dim attachments As DataTable = MyCompany.Database.AllotmentAttachments(jbalt.JobID)
            ds.Tables.Add(attachments.Copy)
            ds.Tables(3).TableName = "attachments"
            sls.RegData(ds)

            sls.Render(False)
            toSls.SubReports.Add(sls)
        Next

        toSls.Render(True)
        toSls.Show()

    End Sub

    ''' <summary>
    ''' Same flow as the ALTB01 slips, but with the ALTB02 template and only the company and headers
    ''' tables, with no measurements or attachments.
    ''' </summary>
    Private Sub WithoutMeasurementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WithoutMeasurementToolStripMenuItem.Click


        If IsNothing(BatchJobAllotment) OrElse Not BatchJobAllotment.isAlloted Then
            manager.MsgBox("Please first click 'Allot All Jobs'", MsgBoxStyle.OkOnly, "")
            Exit Sub
        End If

        Dim toSls As New Stimulsoft.Report.StiReport
        toSls.IsRendered = True


        For Each jbalt As JobAllotment In BatchJobAllotment
            Dim sls As New Stimulsoft.Report.StiReport
            sls.Load("Default\Reports\ALTB02.mrt")
            RWM(sls)
            sls.Compile()

            Dim ds As New DataSet
            ds.EnforceConstraints = False
            'add company 
            Dim col As New List(Of company)
            Call col.Add(MyCompany.Company)
            ds.Tables.Add(manager.ConvertToDataTable(Of company)(col))
            ds.Tables(0).TableName = "company"
            Dim f1 As DataTable
            f1 = MyCompany.Database.AllotmentHeaders(jbalt.JobID, jbalt.ProcessID)
            ds.Tables.Add(f1.Copy)
            ds.Tables(1).TableName = "headers"

            sls.RegData(ds)

            sls.Render(False)
            toSls.SubReports.Add(sls)
        Next

        toSls.Render(True)
        toSls.Show()

    End Sub


    Private Sub SendToActiveWorkerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToActiveWorkerToolStripMenuItem.Click
        SendToActiveWorker()
    End Sub

    ''' <summary>
    ''' Does nothing if the batch is already allotted, so the same batch is not written twice. It
    ''' then needs a chosen worker and at least one job before BulkAllotmentUpdateBatch writes the
    ''' batch and the register reloads.
    ''' </summary>
    Private Sub cmdAllitAll_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllitAll.ButtonClick
        If BatchJobAllotment IsNot Nothing AndAlso BatchJobAllotment.isAlloted Then Exit Sub


        If IsNothing(txtActiveWorker.SelectedItem) Then
            manager.MsgBox("No Worker has been selected!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        If BatchJobAllotment.Count = 0 Then
            manager.MsgBox("No job has been added to list!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        BatchJobAllotment.BulkAllotmentUpdateBatch(MyCompany.Database)
        ExecuteReport()

    End Sub

    ''' <summary>
    ''' Loads the chosen worker's allotments dated the company's current date into the batch and
    ''' shows them in the collection grid.
    ''' </summary>
    Private Sub TodaysAllotmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TodaysAllotmentToolStripMenuItem.Click

        If IsNothing(txtActiveWorker.SelectedItem) Then
            manager.MsgBox("No Worker has been selected!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        Dim dt As DataTable
        dgCollection.DataSource = Nothing
        dt = MyCompany.Database.VoucherItemProcessBatchAllotmentByAsignDate(txtActiveWorker.SelectedItem("pkid"), MyCompany.Company.CurrentDate)
        BatchJobAllotment.AddBatchFromDataTable(dt, MyCompany.Company.CurrentDate, txtActiveWorker.SelectedItem("pkid"), txtLocations.ComboBox.SelectedValue)

        BSCollection = New BindingSource
        BSCollection.DataSource = BatchJobAllotment
        dgCollection.DataSource = BSCollection

        ' Marking the batch as allotted lets both slip-printing actions run without Allot All, and
        ' makes Allot All exit at once.
        BatchJobAllotment.isAlloted = True

    End Sub
End Class
