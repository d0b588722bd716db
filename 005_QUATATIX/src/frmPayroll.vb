' Drives a payroll voucher screen: it gathers a worker's job items for a date range, totals their
' wages, and saves that total as two balancing postings while marking the jobs paid. Add or Edit
' must run first, since they set cLinker, fill the voucher VC and bind the controls. PayrollJobs,
' loaded by the Generate button or by Edit, feeds the Jobs grid list, the wages total and the
' per-item summary, and Print reads it with PayrollSummary. Save and Delete each put their
' database writes in one transaction and then notify the parent through cLinker.
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common.Common
Imports gbControls

Imports System.ComponentModel
Public Class frmPayroll
    Implements IVoucherForm
    ''' <summary>
    ''' Key under which this form's local configuration is loaded and saved in the workspace forms
    ''' folder.
    ''' </summary>
    Public Const UID = "17200"
    ''' <summary>
    ''' Two events of the voucher are handled here: PropertyChanged switches the period field and
    ''' SendToDBCompleted advances the payroll number counter.
    ''' </summary>
    Private WithEvents VC As New Voucher
    Public Property BS As New BindingSource
    ''' <summary>
    ''' Set by Add or Edit; the closing handler calls it without a check, so the form must be opened
    ''' through one of them.
    ''' </summary>
    Private WithEvents cLinker As ChildLinker
    ''' <summary>
    ''' Save and Delete iterate these objects, so they must hold exactly the jobs summed into the
    ''' voucher total.
    ''' </summary>
    Private Jobs As New VoucherItemProcessBL ' used with grid view 
    Public MyConfig As PayrollConfiguration
    ''' <summary>
    ''' Stays Nothing until Generate or Edit loads it; cmdPrint tests this before printing.
    ''' </summary>
    Private PayrollJobs As DataTable
    ''' <summary>
    ''' Per-item quantity totals built by BuildSummary and copied into the report's JobSummary
    ''' table.
    ''' </summary>
    Private PayrollSummary As DataTable


    Public Sub New()
        ' Runs before InitializeComponent so MyConfig exists, and a default file is written if
        ' none was found, before any control is built.
        GetLocalConfig()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DGV.dgvPayrollColumnCollection.CreateColumns(dgRecords)
        manager.DoubleBuffered(dgRecords.Grid, True) ' to avoid flickering

    End Sub

    ''' <summary>
    ''' Called once per form from Add or Edit after VC is filled; adding a second binding to the
    ''' same control property would throw.
    ''' </summary>
    Private Sub BindControls() Implements IVoucherForm.BindControls
        manager.SetDateFormat({txtVcDate, txtPR_ST_Date, txtPR_TO_Date})
        ' Limits the voucher date to the active fiscal year.
        txtVcDate.MinDate = MyCompany.ActiveFY.FyStartDate
        txtVcDate.MaxDate = MyCompany.ActiveFY.FyEndDate

        BS.DataSource = VC
        ' Mode Never shows the voucher number but never writes typed text back to VC.
        txtVCNumber.DataBindings.Add("Text", BS, "VcNumber", False, DataSourceUpdateMode.Never)

        txtVcDate.DataBindings.Add("Value", BS, "VcDate", False, DataSourceUpdateMode.OnPropertyChanged)


        txtWorker.DataSource = MyCompany.Database.WorkerSelectAll
        txtWorker.DisplayMember = "Title"
        txtWorker.ValueMember = "PKID"
        ' A_AccId is the worker account; Save credits it with the wages total.
        txtWorker.DataBindings.Add("SelectedValue", BS, "A_AccId", True, DataSourceUpdateMode.OnPropertyChanged)

        MyCompany.Database.AccountByTypeID(AccTypesEnum.Wages, txtWagesAcc.DataSource)
        txtWagesAcc.DisplayMember = "Title"
        txtWagesAcc.ValueMember = "PKID"
        ' B_AccId is the wages account that Save debits with the same total.
        txtWagesAcc.DataBindings.Add("SelectedValue", BS, "B_AccId", True, DataSourceUpdateMode.OnPropertyChanged)

        txtPR_PeriodType.DisplayMember = "Value"
        txtPR_PeriodType.ValueMember = "Key"
        ' The display and value members are set before the data source so the list binds with the
        ' enum key as the selected value.
        txtPR_PeriodType.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.PR_PeriodTypeEnum), False)
        ' Changes pushed into VC.PR_PeriodType raise VC_PropertyChanged, which switches
        ' txtPR_Period.
        txtPR_PeriodType.DataBindings.Add("SelectedValue", BS, "PR_PeriodType", True, DataSourceUpdateMode.OnPropertyChanged)


        txtPR_ST_Date.DataBindings.Add("Value", BS, "PR_ST_Date", False, DataSourceUpdateMode.OnPropertyChanged)
        txtPR_TO_Date.DataBindings.Add("Value", BS, "PR_TO_Date", False, DataSourceUpdateMode.OnPropertyChanged)


    End Sub

    Private Sub GbDateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles txtVcDate.ValueChanged

    End Sub

    Private Sub lblWorker_Click(sender As Object, e As EventArgs) Handles lblWorker.Click

    End Sub

    Private Sub txtPR_ST_Date_ValueChanged(sender As Object, e As EventArgs) Handles txtPR_ST_Date.ValueChanged

    End Sub

    Private Sub txtPR_TO_Date_ValueChanged(sender As Object, e As EventArgs) Handles txtPR_TO_Date.ValueChanged

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub lblDate_Click(sender As Object, e As EventArgs) Handles lblDate.Click

    End Sub

    Private Sub lblPeriodFrom_Click(sender As Object, e As EventArgs) Handles lblPeriodFrom.Click

    End Sub
    Private Sub VC_PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Handles VC.PropertyChanged
        ' Only the period type property matters; any other enum value leaves txtPR_Period as it
        ' was.
        If e.PropertyName = "PR_PeriodType" Then
            Select Case VC.PR_PeriodType

                Case PR_PeriodTypeEnum.Custom
                    txtPR_Period.Enabled = False
                    txtPR_Period.TabStop = False
                Case PR_PeriodTypeEnum.PayrollPeriods
                    txtPR_Period.Enabled = True
                    txtPR_Period.TabStop = True

            End Select
        End If
    End Sub

    Private Sub txtPR_PeriodType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtPR_PeriodType.SelectedIndexChanged

    End Sub

    Private Sub txtPR_PeriodType_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtPR_PeriodType.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Builds the summary grid from PayrollJobs by grouping rows on ItemID and ItemName and summing
    ''' qty, e.g. rows (5, Bolt, 3), (5, Bolt, 2), (7, Nut, 4) give Bolt 5 and Nut 4.
    ''' </summary>
    Private Sub BuildSummary()
        Dim dt As New DataTable
        dt.Columns.Add("ItemName", GetType(String))
        dt.Columns.Add("QNT", GetType(Decimal))

        ' The Key fields make the group key compare by both values, so two items sharing a name
        ' but not an ID stay separate.
        Dim RES = (From row In PayrollJobs
                  Select New With {.ItemName = row("ItemName"), _
                                    .ItemID = row("ItemID"), _
                                    .Qty = row("qty")}).GroupBy(Function(p) New With {Key .ItemID = p.ItemID, Key .ItemName = p.ItemName}, _
                                                                Function(k, g) New With {.ItemID = k.ItemID, .ItemName = k.ItemName, _
                                                                                         .QntCount = g.Sum(Function(i) CDec(i.Qty))}).Select(Function(p) New With {.ItemID = p.ItemID, .QntCount = p.QntCount, .ItemName = p.ItemName})

        ' ItemID is used only for grouping and does not reach the table; with no jobs the table is
        ' empty.
        For Each Item In RES
            dt.Rows.Add(Item.ItemName, Item.QntCount)
        Next
        PayrollSummary = dt
        dgSummary.DataSource = PayrollSummary
    End Sub
    Private Sub cmdGenReport_Click(sender As Object, e As EventArgs) Handles cmdGenReport.Click
        ' search for workers jobs and unprocessed items in between pr_st_date and pr_to_date

        If IsNothing(VC.A_AccID) Then Exit Sub ' no worker selected

        ' Jobs for the selected worker whose dates fall in the chosen period.
        PayrollJobs = MyCompany.Database.VoucherItemProcessSelByWkrByPrd(VC.A_AccID, VC.PR_ST_Date, VC.PR_TO_Date)
        VoucherItemProcessBL.Fill(PayrollJobs, Jobs)
        dgRecords.DataSource = Jobs
        ' Compute yields DBNull when no row has a wages value, which is why the result is tested
        ' before conversion.
        Dim RES = PayrollJobs.Compute("sum(wages)", "")

        If Not IsDBNull(RES) Then
            ' Row 0, column 9 of the grid's summary row holds the wages total.
            dgRecords.SummaryCellSetValue(0, 9, CDec(RES), True)
            VC.gtotal = CDec(RES)
            ' Save opens only when there is a total, and Generate is then locked so the job list
            ' cannot change after gtotal was set.
            cmdSave.Enabled = True
            cmdGenReport.Enabled = False
        Else
            ' With no wages the total shows zero, gtotal is not set and the buttons keep their
            ' state.
            dgRecords.SummaryCellSetValue(0, 9, 0, True)
        End If
        ' Runs in both branches so the summary always matches the latest PayrollJobs.
        BuildSummary()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub txtWorker_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtWorker.SelectedIndexChanged

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Save()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Cancel()
    End Sub

    ''' <summary>
    ''' Sets up a new voucher with the current company date for the voucher and both period ends,
    ''' then binds and shows the form as an MDI child.
    ''' </summary>
    Public Sub Add(ByRef C As ChildLinker) Implements IVoucherForm.Add
        cLinker = C
        VC.UserId = MyCompany.User.id
        VC.Stat = RowState.NewRecord
        VC.VcType = VoucherEnum.Payroll
        VC.VcDate = MyCompany.Company.CurrentDate
        VC.FyID = MyCompany.Company.ActiveFyID
        VC.PR_ST_Date = MyCompany.Company.CurrentDate
        VC.PR_TO_Date = MyCompany.Company.CurrentDate

        VC.PR_Period = 1
        ' The next number is requested here; the counter itself is advanced in
        ' VC_SendToDBCompleted after the first save.
        VC.VCNumber = MyCompany.MasterSetup.GetUid(MasterUIDEnum.PayrollKey, MyCompany.Database)

        BindControls()
        Me.MdiParent = frmMain
        Me.Show()
    End Sub

    Public Sub AfterSaveTask() Implements IVoucherForm.AfterSaveTask
        ' Acts only when the voucher was new before this save, so saving an existing voucher
        ' leaves the form open.
        If VC.PriviousStat = RowState.NewRecord Then
            Select Case MyConfig.AfterSaveTask

                Case gbLocalConfiguration.AfterSaveTaskEnum.CloseForm
                    Me.Close()
                Case gbLocalConfiguration.AfterSaveTaskEnum.NewForm
                    ' The parent is asked for a fresh form before this one closes.
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Me.Close()
                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintPreview

                    ' The form stays open after the preview.
                    Print()

                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintThenNew
                    Print(False)
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Me.Close()

                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintThenCloseForm
                    Print(False)
                    Me.Close()
            End Select

        End If
    End Sub

    Public Sub Cancel() Implements IVoucherForm.Cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub Configure() Implements IVoucherForm.Configure
        Dim MS As MasterSetup = MyCompany.MasterSetup.Item(MasterUIDEnum.PayrollKey)
        ' The start number before the dialog, kept to detect a change.
        Dim st As Integer = MS.StartNum
        Dim res = frmFormConfig.ShowConfig(MyConfig, MS)
        If res = Windows.Forms.DialogResult.OK Then
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
            If st <> MS.StartNum Then
                If MsgBox("Starting number has been changed. This will reset counting." & vbNewLine & "Select Ok to continue and select Cancel to abort the operation.", MsgBoxStyle.OkCancel) = DialogResult.OK Then

                    ' Sets the previous key one below the new start, e.g. a start of 100 gives
                    ' PrvKey 99; on Cancel the master setup is not written, though the form
                    ' settings are already saved.
                    MS.PrvKey = MS.StartNum - 1
                    MS.UpdateToDB(MyCompany.Database, True)
                End If
            Else
                MS.UpdateToDB(MyCompany.Database, False)
            End If
        End If
    End Sub

    Public Sub Delete() Implements IVoucherForm.Delete
        ' A voucher that was never saved has nothing to delete.
        If VC.Stat = RowState.NewRecord Then
            Beep()
            Exit Sub
        End If

        If MsgBox("Are you sure to delete this voucher?", MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
            Try

                ' The voucher goes in the same transaction as its jobs, so both change or neither.
                MyCompany.Database.BeginTransaction()
                VC.Delete(MyCompany.Database)
                cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)

                ' Reverses Save's marking by setting each job back to unpaid.
                For Each i As VoucherItemProcess In Jobs
                    i.Stat = RowState.Modified
                    i.isPaid = YesNoEnum.No
                    i.PayrollID = VC.PkID
                    i.MarkAsPaid(MyCompany.Database)
                Next

                MyCompany.Database.CommitTransaction()
                cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
                Me.Close()
            Catch e As gbException
                MyCompany.Database.RollbackTransaction()
                MsgBox(e.Message)
            Catch
                MyCompany.Database.RollbackTransaction()
                Throw
            End Try
        End If
    End Sub

    Public Sub GetLocalConfig() Implements IVoucherForm.GetLocalConfig
        ' Reads the saved settings for this UID from the workspace forms folder.
        MyConfig = CType(gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(PayrollConfiguration)), PayrollConfiguration)

        ' Without a saved file a default configuration is created and written so the next load
        ' finds it.
        If IsNothing(MyConfig) Then
            MyConfig = New PayrollConfiguration
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        End If

    End Sub

    ''' <summary>
    ''' Loads and compiles the report template named in MyConfig, then hands it one DataSet with
    ''' four tables in a fixed order.
    ''' </summary>
    Public Sub Print(Optional ByVal WithPreview As Boolean = True) Implements IVoucherForm.Print
        Dim myReport As New Stimulsoft.Report.StiReport
        myReport.Load(MyConfig.ReportPath)
        myReport.Compile()

        Dim ds As New DataSet
        ' Constraint checking is off so the copied tables are added without validation against
        ' each other.
        ds.EnforceConstraints = False
        Dim vRecs As New PayrollReport
        vRecs.ReportName = "Payroll"
        ' Takes the worker name from the selected row of the worker list, so a worker must be
        ' selected.
        vRecs.WorkerName = CStr(txtWorker.SelectedItem("title"))
        vRecs.StartDate = VC.PR_ST_Date
        vRecs.EndDate = VC.PR_TO_Date


        ds.Tables.Add(vRecs.ToTable("PayrollReport"))

        ' A copy is added because a DataTable can belong to only one DataSet; the form keeps its
        ' own PayrollJobs.
        ds.Tables.Add(PayrollJobs.Copy)
        ' Renaming by index relies on the add order: 0 PayrollReport, 1 Jobs, 2 company, 3
        ' JobSummary, the names the template refers to.
        ds.Tables(1).TableName = "Jobs"

        Dim L = New List(Of company)
        L.Add(MyCompany.Company)

        ds.Tables.Add(manager.ConvertToDataTable(L))
        ds.Tables(2).TableName = "company"

        ds.Tables.Add(PayrollSummary.Copy)
        ds.Tables(3).TableName = "JobSummary"

        myReport.RegData(ds)
        If WithPreview = True Then
            myReport.Show(frmMain)
        Else
            myReport.Show(True)
        End If
    End Sub

    ''' <summary>
    ''' Writes the voucher, both postings and the paid flags of every job in one transaction, so all
    ''' are stored or none.
    ''' </summary>
    Public Sub Save() Implements IVoucherForm.Save
        Try

            MyCompany.Database.BeginTransaction()
            ' VC is written first; the postings and jobs below take VC.PkID as their reference.
            VC.SendToDB(MyCompany.Database)

            ' The worker account is credited with gtotal and refers to the wages account.
            With VC.A_Posting
                .AccId = VC.A_AccID
                .Cr = VC.gtotal
                .FyID = MyCompany.ActiveFY.id
                .PostType = PostEnum.PayrollAcc
                .VcDate = VC.VcDate
                .VcId = VC.PkID
                .VcType = VC.VcType
                .RefAccID = VC.B_AccID
            End With
            VC.A_Posting.SendToDB(MyCompany.Database)


            ' The wages account is debited with the same gtotal and refers back to the worker
            ' account, so the two postings balance.
            With VC.B_Posting
                .AccId = VC.B_AccID
                .dr = VC.gtotal
                .FyID = MyCompany.ActiveFY.id
                .PostType = PostEnum.PayrollWages
                .VcDate = VC.VcDate
                .VcId = VC.PkID
                .VcType = VC.VcType
                .RefAccID = VC.A_Posting.AccId
            End With
            VC.B_Posting.SendToDB(MyCompany.Database)

            ' Each job is tied to this voucher and marked paid.
            For Each i As VoucherItemProcess In Jobs
                i.Stat = RowState.Modified
                i.isPaid = YesNoEnum.Yes
                i.PayrollID = VC.PkID
                i.MarkAsPaid(MyCompany.Database)

            Next

            MyCompany.Database.CommitTransaction()
            ' The parent grid is refreshed only after commit; AfterSaveTask then decides whether
            ' to print, reopen or close.
            cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
            AfterSaveTask()
        Catch ex As Exception
            MyCompany.Database.RollbackTransaction()
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the saved voucher from the linker's ContentID, each posting by its type and voucher
    ''' ID, and the jobs already tied to this payroll.
    ''' </summary>
    Public Sub Edit(ByRef C As ChildLinker) Implements IVoucherForm.Edit
        cLinker = C
        VC.PkID = C.ContentID
        VC.Load(MyCompany.Database)
        VC.A_Posting.PostType = PostEnum.PayrollAcc
        VC.A_Posting.VcId = VC.PkID
        VC.A_Posting.Load(MyCompany.Database)

        VC.B_Posting.PostType = PostEnum.PayrollWages
        VC.B_Posting.VcId = VC.PkID
        VC.B_Posting.Load(MyCompany.Database)

        PayrollJobs = MyCompany.Database.VoucherItemProcessSelByPayrollID(VC.PkID)
        VoucherItemProcessBL.Fill(PayrollJobs, Jobs)
        ' Builds the summary before binding so PayrollSummary is ready for printing.
        BuildSummary()

        BindControls()
        dgRecords.DataSource = Jobs
        Dim RES = PayrollJobs.Compute("sum(wages)", "")

        If Not IsDBNull(RES) Then
            dgRecords.SummaryCellSetValue(0, 9, CDec(RES), True)
            cmdSave.Enabled = True
            cmdGenReport.Enabled = False
        Else
            dgRecords.SummaryCellSetValue(0, 9, 0, True)
        End If
        ' Save stays enabled and Generate locked even with no total, so the stored job set is
        ' never replaced.
        cmdSave.Enabled = True
        cmdGenReport.Enabled = False
        Me.MdiParent = frmMain
        Me.Show()
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        ' The report names the worker and lists the generated jobs; before both there is nothing to print.
        If IsNothing(PayrollJobs) OrElse IsNothing(txtWorker.SelectedItem) Then Exit Sub
        Print()
    End Sub

    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
        Configure()
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Delete()
    End Sub

    ''' <summary>
    ''' Tells the parent to drop its link to this form before disposing it.
    ''' </summary>
    Private Sub frmPayroll_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
        Me.Dispose()
    End Sub

    Private Sub VC_SendToDBCompleted(ByVal PkID As Long, ActionCompleted As gbData.Common.Common.RowState) Handles VC.SendToDBCompleted
        ' Only the first insert advances the payroll number counter; updates to an existing
        ' voucher leave it as it is.
        If ActionCompleted = RowState.NewRecord Then

            MyCompany.MasterSetup.Item(MasterUIDEnum.PayrollKey).UpdatePrvKey(MyCompany.Database)

        End If
    End Sub

    Private Sub dgRecords_Load(sender As Object, e As EventArgs) Handles dgRecords.Load

    End Sub
End Class
