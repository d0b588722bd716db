' Shows a ledger of voucher postings for one account over a report period, with opening balance,
' period totals and closing balance in the grid's summary rows. The form is opened either by
' OpenAccountByID, when the account is already known, or by ShowReport, which lets the user pick
' the criteria in a dialog. Both fill RPT and then call ExecuteSQL, which queries the postings,
' binds them to the grid through BS and computes the balances into aRpt. PrintReport later sends
' aRpt and the postings to a Stimulsoft report. Double-click or Enter opens the voucher behind the
' current row as a child tracked by pLinker, and updates from that child re-run the query and are
' passed on to the parent linker cLinker.
Option Explicit On
Imports QUATATIX.bradeRix.Common

Public Class frmAccountBook
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Query criteria shared by the opening methods, the criteria dialog and ExecuteSQL.
    ''' </summary>
    Private RPT As New gbReport(MyCompany)
    ''' <summary>
    ''' Key under which this form's layout configuration is saved in the workspace forms folder.
    ''' </summary>
    Public Const Guid As String = "31200"
    Dim DTRecords As New DataTable
    Dim WithEvents BS As New BindingSource
    ''' <summary>
    ''' Header and totals for printing, refilled by every ExecuteSQL call, so a print always
    ''' reflects the last query.
    ''' </summary>
    Dim aRpt As New AccountBookReport
    Private MyConfig As AccountBookConfiguration
    ''' <summary>
    ''' Loads the saved configuration. If none exists, a default one is created and saved at once,
    ''' so later loads find a file.
    ''' </summary>
    Private Sub GetFormConfig()
        MyConfig = CType(gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), Guid, GetType(AccountBookConfiguration)), AccountBookConfiguration)
        If IsNothing(MyConfig) Then
            MyConfig = New AccountBookConfiguration
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), Guid, MyConfig)
        End If
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        GetFormConfig()
        ' Column creation is wrapped in SuspendLayout and ResumeLayout(False) so layout is
        ' deferred and no immediate relayout is forced afterwards.
        SuspendLayout()
        CreateColumns(dgRecords)
        ResumeLayout(False)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub BindControls()
    End Sub
    Public cLinker As ChildLinker

    ''' <summary>
    ''' The account's GroupNature read here decides which balance window ExecuteSQL uses. The title
    ''' becomes the caption and the report account name.
    ''' </summary>
    Public Sub OpenAccountByID(ID As Integer, ByRef c As ChildLinker, ReportPeriod As gbData.Common.Common.ReportPeriodEnum)
        cLinker = c
        MdiParent = frmMain
        RPT.ReportPeriod = ReportPeriod
        RPT.ReportTitle = "General Ledger"
        RPT.AccountID = ID
        RPT.GroupNature = CType(MyCompany.Database.AccountByID(ID).Item("GroupNature"), AccTypes.GroupNatureEnum)
        RPT.AccountName = CStr(MyCompany.Database.AccountByID(ID).Item("title"))
        BindControls()
        ExecuteSQL()
        Show()
    End Sub

    ''' <summary>
    ''' Same as the overload above, except that the period comes from the general report period in
    ''' the system configuration.
    ''' </summary>
    Public Sub OpenAccountByID(ID As Integer, ByRef c As ChildLinker)
        cLinker = c
        MdiParent = frmMain
        RPT.ReportPeriod = CType(MyCompany.SysConfig.Item(SysConfigEnum.GenralReportPeriod).IntVal, ReportPeriodEnum)
        RPT.ReportTitle = "General Ledger"
        RPT.AccountID = ID
        RPT.GroupNature = CType(MyCompany.Database.AccountByID(ID).Item("GroupNature"), AccTypes.GroupNatureEnum)
        RPT.AccountName = CStr(MyCompany.Database.AccountByID(ID).Item("title"))
        BindControls()
        ExecuteSQL()
        Me.Show()
    End Sub
    ''' <summary>
    ''' No account is set here, so the criteria dialog in Config must supply it. The form is shown
    ''' only on OK; otherwise it is disposed and focus goes back to the parent.
    ''' </summary>
    Public Sub ShowReport(Prn As Form)
        MdiParent = Prn
        RPT.ReportPeriod = CType(MyCompany.SysConfig.Item(SysConfigEnum.GenralReportPeriod).IntVal, ReportPeriodEnum)
        RPT.ReportTitle = "General Ledger"
        BindControls()
        Config()
        If DialogResult = DialogResult.OK Then
            Me.Show()
        Else
            Dispose()
            Prn.Focus()
        End If
    End Sub

    Private Sub GbDataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub dgRecords_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgRecords.CellFormatting
        ' Only the Dr and Cr columns are formatted, through gbColumnFormatter's AMT format.
        If dgRecords.Grid.Columns(e.ColumnIndex).Name = "Dr" Or dgRecords.Grid.Columns(e.ColumnIndex).Name = "Cr" Then
            e.Value = String.Format(New gbColumnFormatter, "{0:AMT}", e.Value)
        End If
    End Sub

    Private Sub Config()
        ' The result is stored in the form's own DialogResult so ShowReport can test it after
        ' Config returns. The query runs only on OK.
        DialogResult = frmConfigAccountBook.ShowConfig(RPT, MyConfig)
        If DialogResult = Windows.Forms.DialogResult.OK Then ExecuteSQL()
    End Sub

    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
        ' Edits the layout configuration, which is written to disk only when the user confirms
        ' with OK.
        Dim o = frmFormConfig.ShowConfig({MyConfig})
        If o = DialogResult.OK Then
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), Guid, MyConfig)
        End If
    End Sub

    Private Sub ExecuteSQL()
        dgRecords.Focus()
        manager.DoubleBuffered(dgRecords.Grid, True)
        ' Each call replaces DTRecords with a fresh query result and rebinds it through BS.
        DTRecords = MyCompany.Database.VoucherPostingByRPT(RPT)
        BS.DataSource = DTRecords
        dgRecords.DataSource = BS
        With RPT
            lblAccount.Text = .AccountName
            lblPeriod.Text = ReportTitle(RPT, False)

            aRpt.ReportName = .ReportTitle
            aRpt.AccountName = .AccountName
            aRpt.StartDate = .StartDate
            aRpt.EndDate = .EndDate

            ' GroupNature picks where the balance window starts. For BS it starts at SysOpBalDate,
            ' and for PL at the active financial year's start. The opening balance runs to the day
            ' before StartDate, so a StartDate of the 10th counts through the 9th. Any other
            ' nature leaves the balances from the previous run.
            Select Case .GroupNature
                Case AccTypes.GroupNatureEnum.BS
                    aRpt.OpeningBalance = MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, DateAdd(DateInterval.Day, -1, .StartDate), .AccountID)
                    aRpt.CloseingBalance = MyCompany.Database.VoucherPostingAccBalByAccID(SysOpBalDate, .EndDate, .AccountID)
                Case AccTypes.GroupNatureEnum.PL
                    ' A profit and loss account restarts each financial year, so its opening
                    ' balance only counts from FyStartDate. Its closing balance also counts from
                    ' FyStartDate up to EndDate, so it includes the opening amount.
                    aRpt.OpeningBalance = MyCompany.Database.VoucherPostingAccBalByAccID(MyCompany.ActiveFY.FyStartDate, DateAdd(DateInterval.Day, -1, .StartDate), .AccountID)
                    aRpt.CloseingBalance = MyCompany.Database.VoucherPostingAccBalByAccID(MyCompany.ActiveFY.FyStartDate, .EndDate, .AccountID)
            End Select

            ' Compute returns DBNull when there are no rows, which is turned into 0 before CDec.
            Dim o = DTRecords.Compute("sum(Dr)", "")
            aRpt.TotalDebit = CDec(If(IsDBNull(o), 0, o))
            o = DTRecords.Compute("sum(Cr)", "")
            aRpt.TotalCredit = CDec(If(IsDBNull(o), 0, o))


            ' Summary rows 0, 1 and 2 hold the opening balance, period totals and closing balance.
            ' A negative balance goes to column 4 as a positive amount and a positive one to
            ' column 5. For example, -250 gives 250 in column 4 and 0 in column 5.
            Select Case aRpt.OpeningBalance
                Case Is < 0
                    dgRecords.SummaryCellSetValue(0, 4, CDec(-aRpt.OpeningBalance), True)
                    dgRecords.SummaryCellSetValue(0, 5, CDec(0), True)
                Case 0
                    dgRecords.SummaryCellSetValue(0, 4, CDec(0), True)
                    dgRecords.SummaryCellSetValue(0, 5, CDec(0), True)
                Case Is > 0
                    dgRecords.SummaryCellSetValue(0, 4, CDec(0), True)
                    dgRecords.SummaryCellSetValue(0, 5, aRpt.OpeningBalance, True)
            End Select

            dgRecords.SummaryCellSetValue(1, 4, aRpt.TotalDebit, True)
            dgRecords.SummaryCellSetValue(1, 5, aRpt.TotalCredit, True)

            ' Same sign rule as the opening balance, applied to the closing balance in summary row
            ' 2.
            Select Case aRpt.CloseingBalance
                Case Is < 0
                    dgRecords.SummaryCellSetValue(2, 4, CDec(-aRpt.CloseingBalance), True)
                    dgRecords.SummaryCellSetValue(2, 5, CDec(0), True)
                Case 0
                    dgRecords.SummaryCellSetValue(2, 4, CDec(0), True)
                    dgRecords.SummaryCellSetValue(2, 5, CDec(0), True)
                Case Is > 0
                    dgRecords.SummaryCellSetValue(2, 5, aRpt.CloseingBalance, True)
                    dgRecords.SummaryCellSetValue(2, 4, CDec(0), True)
            End Select
        End With
    End Sub

    Private Sub dgRecords_Load(sender As Object, e As EventArgs) Handles dgRecords.Load

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub dgRecords_SummaryCellClick(sender As Object, e As SummaryRowEventArgs) Handles dgRecords.SummaryCellClick
    End Sub

    Private Sub frmAccountBook_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With child voucher forms open, the close is cancelled whenever CloseAllChilds returns
        ' True. With none open, the form is disposed directly.
        If pLinker.ChildLinkers.Count > 0 Then
            e.Cancel = pLinker.CloseAllChilds
        Else
            Dispose()
        End If
    End Sub

    Private Sub frmAccountBook_Invalidated(sender As Object, e As InvalidateEventArgs) Handles Me.Invalidated

    End Sub

    Private Sub dgRecords_Resize(sender As Object, e As EventArgs) Handles dgRecords.Resize
    End Sub

    Private Sub BS_CurrentItemChanged(sender As Object, e As EventArgs) Handles BS.CurrentItemChanged
        ' BS.IndexOf returns -1 when there is no current item, so an empty result reads "Record #
        ' 0 of 0".
        dgRecords.SummaryCell(0, 0).Text = "Record # " & CStr(BS.IndexOf(BS.Current) + 1) & " of " & CStr(BS.Count())
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub dgRecords_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgRecords.MouseDoubleClick
    End Sub

    ''' <summary>
    ''' VcType picks the voucher form, and VID is passed as the child linker's ContentID.
    ''' Registering each form with pLinker routes its updates back to pLinker_ChildNotifying.
    ''' Purchase invoices call Edit with an extra False, and other voucher types open nothing.
    ''' </summary>
    Private Sub OpenVoucher()
        If Not IsNothing(BS.Current) Then
            Dim DRV = CType(BS.Current, DataRowView)
            Select Case CType(DRV.Item("VcType"), VoucherEnum)
                Case VoucherEnum.Receipt
                    Dim frm = New frmReceipt
                    Dim cl = pLinker.AddChild(frm)
                    cl.ContentID = CLng(DRV.Item("VID"))
                    frm.Edit(cl)
                Case VoucherEnum.Journal
                    Dim frm = New frmJournal
                    Dim cl = pLinker.AddChild(frm)
                    cl.ContentID = CLng(DRV.Item("VID"))
                    frm.Edit(cl)
                Case VoucherEnum.Payment
                    Dim frm = New frmPayment
                    Dim cl = pLinker.AddChild(frm)
                    cl.ContentID = CLng(DRV.Item("VID"))
                    frm.Edit(cl)
                Case VoucherEnum.PurchaseInvoice
                    Dim frm = New frmInvoice
                    Dim cl = pLinker.AddChild(frm)
                    cl.ContentID = CLng(DRV.Item("VID"))
                    frm.Edit(cl, False)
                Case VoucherEnum.PayrollBook
                    Dim frm = New frmPayroll
                    Dim cl = pLinker.AddChild(frm)
                    cl.ContentID = CLng(DRV.Item("VID"))
                    frm.Edit(cl)
            End Select
        End If
    End Sub

    Private Sub dgRecords_GridDoubleClick(sender As Object, e As MouseEventArgs) Handles dgRecords.GridDoubleClick
        OpenVoucher()
    End Sub

    Private Sub dgRecords_KeyDown(sender As Object, e As KeyEventArgs) Handles dgRecords.KeyDown
    End Sub

    Private Sub dgRecords_GridKeyDown(sender As Object, e As KeyEventArgs) Handles dgRecords.GridKeyDown
        If e.KeyCode = Keys.Return Then
            ' Marks the key as handled and suppresses it so the grid does not also process Enter.
            e.Handled = True : e.SuppressKeyPress = True
            OpenVoucher()
        End If
    End Sub

    ''' <summary>
    ''' Tracks the voucher forms opened from this ledger; see pLinker_ChildNotifying for how their
    ''' notifications are handled.
    ''' </summary>
    Private WithEvents pLinker As New gbLinker(Me)
    Private Sub pLinker_ChildNotifying(e As gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        ' On Update, the parent linker is told to refresh its grid, the ledger is re-queried, and
        ' only then is the child invoked.
        Select Case e.TaskPerform
            Case gbLinker.gbTask.RemoveMe
                pLinker.RemoveChild(e.Child)
            Case gbLinker.gbTask.Update
                If Not IsNothing(cLinker) Then
                    cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
                End If
                ExecuteSQL()
                e.Child.InvokeChild()
        End Select
    End Sub

    ''' <summary>
    ''' The three tables are named Postings, company and AccountReport, and the loaded template
    ''' refers to its data by these names. DTRecords is copied because a DataTable can belong to
    ''' only one DataSet. When WithPreview is False, the report is prepared but not displayed.
    ''' </summary>
    Private Sub PrintReport(WithPreview As Boolean)
        Dim StiRpt As New Stimulsoft.Report.StiReport
        StiRpt.Load("Default\Reports\ABK001.mrt")

        StiRpt.Compile()
        Dim DS = New DataSet
        DS.Tables.Add(DTRecords.Copy)
        DS.Tables(0).TableName = "Postings"
        Dim ListOfCom As New List(Of company)
        ListOfCom.Add(MyCompany.Company)
        DS.Tables.Add(ConvertToDataTable(ListOfCom))
        DS.Tables(1).TableName = "company"

        DS.Tables.Add(aRpt.ToTable("AccountReport"))
        StiRpt.RegData(DS)
        If WithPreview Then
            StiRpt.Show(frmMain)
        End If
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click

        PrintReport(True)
    End Sub

    Private Sub cmdBuild_Click(sender As Object, e As EventArgs) Handles cmdGenrate.Click
        ' Reopens the criteria dialog, and on OK the ledger is re-queried with the new criteria.
        Config()
    End Sub
End Class
