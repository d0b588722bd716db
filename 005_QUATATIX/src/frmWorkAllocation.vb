' The form opens one voucher line (a job card) by key and shows its header, trial and delivery
' fields. It lists the line's production steps in a grid, with an editor panel for the step under
' the cursor. ShowAssign must be called first: it fills VoucherItemTbl, sets JobID and binds the
' lookup lists, then loads the steps, the measurement questions and the attachments before opening
' modally. Entering a grid row copies that row into the editor through ShowProcess, which also
' records CurrentProcesID and CurrentProcessDuration for saving and for date defaults. Saving a
' step writes it, reloads the grid, reselects the same row and may also close the whole job card.
' ShowAssign returns RET to tell the caller whether anything was written.
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common.Common

Public Class frmWorkAllocation
    ''' <summary>
    ''' Key of the voucher line. ShowAssign sets it, and it is the filter for every later load, the
    ''' key for both update calls and the reference written to the log.
    ''' </summary>
    Private JobID As Integer
    Private VcID As Integer
    ''' <summary>
    ''' Filled by VoucherItemSelectByPKID; only row 0 is read, and a copy of the whole table is
    ''' passed to the report.
    ''' </summary>
    Private VoucherItemTbl As DataTable = New DataTable
    Private VoucherProcess As DataTable
    Private VoucherMsr As DataTable

    Private VoucherAttachments As DataTable
    Private BsAttchments As BindingSource = New BindingSource
    ''' <summary>
    ''' Starts as NoAction and becomes Modify once either update handler has run; ShowAssign returns
    ''' it after the dialog closes.
    ''' </summary>
    Private RET As MasterStatus = MasterStatus.NoAction
    ''' <summary>
    ''' Both values are set by ShowProcess from the step row last shown. The duration is added as a
    ''' number of days when a new worker is picked.
    ''' </summary>
    Private CurrentProcesID As Long
    Private CurrentProcessDuration As Integer
    ''' <summary>
    ''' Grid row to reselect after the steps are reloaded; ShowAssign resets it to 0.
    ''' </summary>
    Private SelectedJobIndex As Integer
    ''' <summary>
    ''' DisplayMember and ValueMember are set before DataSource for each combo, so the list binds to
    ''' the right columns from the start. Enum lists come from EnumHelper as Key/Value pairs, and
    ''' location lists come from the database as id/title. This must run before any SelectedValue is
    ''' assigned in ShowAssign or ShowProcess.
    ''' </summary>
    Private Sub BindControls()

        txtDelivered.DisplayMember = "Value"
        txtDelivered.ValueMember = "Key"
        txtDelivered.DataSource = EnumHelper.ToList(GetType(DeliveryStatusEnum), False)

        txtStatus.DisplayMember = "Value"
        txtStatus.ValueMember = "Key"
        txtStatus.DataSource = EnumHelper.ToList(GetType(JobCardStatusEnum), False)

        txtProcessStatus.DisplayMember = "Value"
        txtProcessStatus.ValueMember = "Key"
        txtProcessStatus.DataSource = EnumHelper.ToList(GetType(ProcessStatusEnum), False)

        txtTrialDone.DisplayMember = "Value"
        txtTrialDone.ValueMember = "Key"
        txtTrialDone.DataSource = EnumHelper.ToList(GetType(YesNoEnum), False)

        txtLocation.DisplayMember = "title"
        txtLocation.ValueMember = "id"
        txtLocation.DataSource = MyCompany.Database.LocationsSelectAll()

        txtFinalLocation.DisplayMember = "title"
        txtFinalLocation.ValueMember = "id"
        txtFinalLocation.DataSource = MyCompany.Database.LocationsSelectAll()

        txtWorkerCategory.DisplayMember = "Value"
        txtWorkerCategory.ValueMember = "Key"
        txtWorkerCategory.DataSource = EnumHelper.ToList(GetType(WorkerLookupEnum), False)

        txtPaid.DisplayMember = "Value"
        txtPaid.ValueMember = "Key"
        txtPaid.DataSource = EnumHelper.ToList(GetType(YesNoEnum), False)

        Dim ColMgr As New dgvAssignJobColumns(Me.dgProcess)

    End Sub
    ''' <summary>
    ''' Row 0 is read without a count check, so an id with no matching row raises an exception. Only
    ''' remark, TrialDate, DeliveredDate, MsrBookID, User and CurrentProcess are guarded against
    ''' DBNull; the other columns are cast directly and must hold values.
    ''' </summary>
    Public Function ShowAssign(ByVal id As Long) As MasterStatus

        MyCompany.Database.VoucherItemSelectByPKID(id, VoucherItemTbl)
        JobID = id
        BindControls()

        With VoucherItemTbl.Rows(0)

            If Not IsDBNull(.Item("remark")) Then
                txtRemark.Text = .Item("remark")
            End If

            VcID = .Item("VoucherID")
            txtInvNum.Text = .Item("VCNumber")
            txtInvDate.Text = manager.SystemDateFormat(.Item("VcDate"))
            txtDelDate.Text = manager.SystemDateFormat(.Item("DeliveryDate"))

            ' A DBNull date becomes Nothing, which leaves the date box empty; any other value is
            ' converted to Date? so the box can hold it.
            txtTrialDate.Value = If(IsDBNull(.Item("TrialDate")), Nothing, CType(CDate(.Item("TrialDate")), Date?))
            txtTrialDone.SelectedValue = CType(CInt(.Item("TrialDone")), YesNoEnum)
            '----------------Delivery Related Information-------------------'
            txtDelivered.SelectedValue = CType(CInt(.Item("isDelivered")), DeliveryStatusEnum)

            txtDeliveredDate.Value = If(IsDBNull(.Item("DeliveredDate")), Nothing, CType(CDate(.Item("DeliveredDate")), Date?))
            ' A missing MsrBookID falls back to the value 0 instead of passing DBNull to the
            ' combo.
            txtFinalLocation.SelectedValue = If(IsDBNull(.Item("MsrBookID")), 0, .Item("MsrBookID"))
            '--------------------------------------------------------------'
            Dim JobCardStatus As JobCardStatusEnum = CType(CInt(.Item("isCompleted")), JobCardStatusEnum)
            txtStatus.SelectedValue = JobCardStatus

            If Not IsDBNull(.Item("User")) Then
                txtUser.Text = .Item("User")

            Else
                txtUser.Text = ""
            End If
            txtItem.Text = .Item("Item")
            lblLineSR.Text = .Item("LineSr")
            txtQnt.Text = .Item("OQnt")
            txtCustomer.Text = .Item("Customer")
            txtCustomer.Tag = .Item("A_AccId")

            If Not IsDBNull(.Item("CurrentProcess")) Then
                txtCurrentProcess.Text = .Item("CurrentProcess")

            End If

            txtStatus.SelectedValue = CType(CInt(.Item("isCompleted")), JobCardStatusEnum)
        End With

        ' Makes GetAllProcess select the first step when the grid is loaded.
        SelectedJobIndex = 0

        GetAllProcess()
        LoadMsrfrmFromInvLineID()



        ' ShowDialog blocks until the form closes, so RET reflects every update made during the
        ' session.
        Me.ShowDialog()
        Return RET


    End Function
    ''' <summary>
    ''' With AutoGenerateColumns off, only the five columns added here appear. id, remark and
    ''' defaultopts are bound but hidden, and only the answer column can be edited. The method adds
    ''' columns and data bindings without removing any, so it relies on being called once per form.
    ''' </summary>
    Private Sub LoadMsrfrmFromInvLineID()


        dgRecords.AutoGenerateColumns = False


        Dim dcol As New DataGridViewTextBoxColumn
        dcol.Name = "id"
        dcol.DataPropertyName = "id"
        dcol.Visible = False
        dgRecords.Columns.Add(dcol)

        dcol = Nothing
        dcol = New DataGridViewTextBoxColumn

        dcol.DataPropertyName = "remark"
        dcol.Name = "remark"
        dcol.Visible = False
        dgRecords.Columns.Add(dcol)


        dcol = Nothing
        dcol = New DataGridViewTextBoxColumn
        dcol.DataPropertyName = "defaultopts"
        dcol.Name = "defaultopts"
        dcol.Visible = False
        dgRecords.Columns.Add(dcol)

        dcol = Nothing
        dcol = New DataGridViewTextBoxColumn
        dcol.DataPropertyName = "question"
        dcol.Name = "question"
        dcol.ReadOnly = True
        dcol.HeaderText = "Question"
        dcol.DefaultCellStyle.BackColor = Color.BlanchedAlmond
        dgRecords.Columns.Add(dcol)


        ' The custom combo column is set to the DropDown style.
        Dim optColumn As gbDataGridViewCustomComboBoxColumn = New gbDataGridViewCustomComboBoxColumn()
        optColumn.DataPropertyName = "answervalue"
        optColumn.Name = "answervalue"
        optColumn.HeaderText = "Answer"
        dgRecords.Columns.Add(optColumn)
        optColumn.DropDownStyle = ComboBoxStyle.DropDown

        VoucherMsr = MyCompany.Database.VoucherItemMsr(0, JobID)
        dgRecords.DataSource = VoucherMsr

        VoucherAttachments = MyCompany.Database.VoucherItemAttachmentSelect(0, JobID, True)
        BsAttchments.DataSource = VoucherAttachments
        ' Both controls are bound through BsAttchments, so they follow whichever attachment is
        ' current in drAttachment.
        lblAttachmentRemark.DataBindings.Add("Text", BsAttchments, "remark")
        txtPath.DataBindings.Add("Text", BsAttchments, "path")
        drAttachment.DataSource = BsAttchments


    End Sub

    ''' <summary>
    ''' Replaces the grid source with a fresh query each time. SelectedJobIndex must be below the
    ''' new row count, or the reselect raises an exception.
    ''' </summary>
    Private Sub GetAllProcess()
        VoucherProcess = MyCompany.Database.VoucherItemProcessByVoucherLineID(0, JobID)
        dgProcess.DataSource = VoucherProcess
        If dgProcess.Rows.Count > 0 Then
            dgProcess.Rows(SelectedJobIndex).Selected = True
        End If

    End Sub

    Private Sub frmAssignJob_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Only the Status column is rewritten, through gbColumnFormatter with the "PS" format; every
    ''' other column keeps its value.
    ''' </summary>
    Private Sub dgProcess_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgProcess.CellFormatting
        Dim ColIndex As Integer = e.ColumnIndex
        Select Case ColIndex

            Case dgProcess.Columns("Status").Index
                e.Value = String.Format(New gbColumnFormatter(), "{0:PS}", e.Value)

        End Select
    End Sub

    Private Sub txtStatus_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Each time the grid enters a row, the editor panel is refilled from that row.
    ''' </summary>
    Private Sub dgProcess_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgProcess.RowEnter
        ShowProcess(e.RowIndex)
    End Sub
    ''' <summary>
    ''' Only LocId and the three date columns are checked for DBNull; remark, wages, qty, rate and
    ''' the ids are read directly. txtProcess.Tag and the worker category are set before
    ''' FatchWorkersByCat because that method reads both. Setting the category raises
    ''' SelectedIndexChanged only when the value changes, so the explicit call below still rebuilds
    ''' the worker list when the category stays the same but the step differs. The worker is
    ''' selected only after its list exists.
    ''' </summary>
    Private Sub ShowProcess(ByVal RowIndex As Integer)

        SelectedJobIndex = RowIndex
        Dim DataRowView As DataRowView

        DataRowView = dgProcess.Rows(RowIndex).DataBoundItem
        CurrentProcesID = DataRowView.Item("id")
        CurrentProcessDuration = DataRowView.Item("duration")

        txtProcess.Text = DataRowView.Item("Process")
        txtProcess.Tag = DataRowView.Item("ProcessId")
        txtWages.Value = DataRowView.Item("wages")
        txtQtn.Value = DataRowView.Item("qty")
        txtRate.Value = DataRowView.Item("rate")

        txtPaid.SelectedValue = CType(CInt(DataRowView.Item("isPaid")), YesNoEnum)

        txtWorkerCategory.SelectedValue = CType(CInt(DataRowView.Item("WrkCat")), WorkerLookupEnum)
        If IsDBNull(DataRowView.Item("LocId")) Then
            ' An index of -1 clears the location instead of keeping the previous step's choice.
            txtLocation.SelectedIndex = -1
        Else
            txtLocation.SelectedValue = DataRowView.Item("LocId")
        End If

        txtWorkerDelDate.Value = If(IsDBNull(DataRowView.Item("WorkerDelDate")), Nothing, CType(CDate(DataRowView.Item("WorkerDelDate")), Date?))
        txtAssignDate.Value = If(IsDBNull(DataRowView.Item("AssignDate")), Nothing, CType(CDate(DataRowView.Item("AssignDate")), Date?))
        txtCompletedDate.Value = If(IsDBNull(DataRowView.Item("CompletedDate")), Nothing, CType(CDate(DataRowView.Item("CompletedDate")), Date?))

        txtProcessRemark.Text = DataRowView.Item("remark")
        txtProcessStatus.SelectedValue = CType(CInt(DataRowView.Item("status")), ProcessStatusEnum)

        FatchWorkersByCat()
        txtWorker.SelectedValue = DataRowView.Item("workerId")

        ' The panel stays disabled until a step has been shown.
        pnlProcess.Enabled = True

    End Sub
    Private Sub txtWorkerCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtWorkerCategory.SelectedIndexChanged

        FatchWorkersByCat()
    End Sub
    ''' <summary>
    ''' The old list is cleared first, so any category other than the two handled here leaves the
    ''' worker combo empty. Process-wise lookup filters by the ProcessId held in txtProcess.Tag.
    ''' </summary>
    Private Sub FatchWorkersByCat()
        txtWorker.DataSource = Nothing

        Select Case txtWorkerCategory.SelectedValue

            Case WorkerLookupEnum.ProcessWiseWorkers

                txtWorker.DataSource = MyCompany.Database.WorkerSelectByWrkCat(txtProcess.Tag)
                txtWorker.DisplayMember = "Title"
                txtWorker.ValueMember = "PkId"

            Case WorkerLookupEnum.ShowAllWorkers

                txtWorker.DataSource = MyCompany.Database.WorkerSelectAll()
                txtWorker.DisplayMember = "Title"
                txtWorker.ValueMember = "PkId"


        End Select
    End Sub
    Private Sub txtWorkerCategory_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtWorkerCategory.SelectedValueChanged

    End Sub

    Private Sub txtAssignDate_Validated(sender As Object, e As EventArgs) Handles txtAssignDate.Validated


    End Sub

    Private Sub txtWorker_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtWorker.SelectedIndexChanged


    End Sub

    Private Sub txtWorker_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtWorker.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' The worker id stored in the grid row is compared with the combo. When they differ, the
    ''' assign date becomes the company's current date and the worker delivery date is set that many
    ''' days later: with a duration of 3, day 10 gives day 13. Picking the same worker leaves both
    ''' dates as they were.
    ''' </summary>
    Private Sub txtWorker_Validated(sender As Object, e As EventArgs) Handles txtWorker.Validated
        If Not IsNothing(dgProcess.CurrentRow) Then

            Dim DataRowView As DataRowView = dgProcess.CurrentRow.DataBoundItem
            Dim CurrentAssignWorker As Integer = DataRowView.Item("workerId")
            If CurrentAssignWorker <> txtWorker.SelectedValue Then

                txtAssignDate.Value = MyCompany.Company.CurrentDate
                txtWorkerDelDate.Value = DateAdd(DateInterval.Day, CurrentProcessDuration, txtAssignDate.Value.Value)

            End If

        End If
    End Sub

    Private Sub txtProcessStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtProcessStatus.SelectedIndexChanged

    End Sub

    Private Sub txtProcessStatus_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtProcessStatus.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' The comparison uses the status saved in the grid, not the last value in the combo. Only a
    ''' move from 1 to 2 stamps the completed date, and an existing completed date is overwritten.
    ''' </summary>
    Private Sub txtProcessStatus_Validating(sender As Object, e As CancelEventArgs) Handles txtProcessStatus.Validating
        If Not IsNothing(dgProcess.CurrentRow) Then

            Dim SelectedStatus As Integer = dgProcess.CurrentRow.Cells("status").Value

            If SelectedStatus = 1 And txtProcessStatus.SelectedValue = 2 Then
                txtCompletedDate.Value = MyCompany.Company.CurrentDate
            End If

        End If
    End Sub

    Private Sub GbButton2_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub GbButton1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtRate_TextChanged(sender As Object, e As EventArgs) Handles txtRate.TextChanged

    End Sub
    ''' <summary>
    ''' Wages are rate times quantity, so a rate of 50 with a quantity of 4 gives 200. The
    ''' ChangeByUser guard keeps this handler and the wages handler from recalculating each other's
    ''' programmatic assignments.
    ''' </summary>
    Private Sub txtRate_ValueChanged(E As ValueChangeEventArguent) Handles txtRate.ValueChanging
        If E.ChangeByUser Then
            txtWages.Value = txtRate.Value * txtQtn.Value
        End If

    End Sub
    Private Sub txtWages_TextChanged(sender As Object, e As EventArgs) Handles txtWages.TextChanged

    End Sub
    ''' <summary>
    ''' This is the reverse of the rate calculation: wages of 200 with a quantity of 4 give a rate
    ''' of 50. A zero quantity skips the division and leaves the rate unchanged.
    ''' </summary>
    Private Sub txtWages_ValueChanged(E As ValueChangeEventArguent) Handles txtWages.ValueChanging
        If E.ChangeByUser AndAlso txtQtn.Value <> 0 Then
            txtRate.Value = txtWages.Value / txtQtn.Value
        End If

    End Sub
    ''' <summary>
    ''' The row index is captured before GetAllProcess because rebinding the grid fires RowEnter,
    ''' which overwrites SelectedJobIndex. After the reload, setting CurrentCell and calling
    ''' ShowProcess refresh the editor from the saved data.
    ''' </summary>
    Private Sub cmdUpdateProcess_Click(sender As Object, e As EventArgs) Handles cmdUpdateProcess.Click

        Dim RowIndex As Integer = SelectedJobIndex
        MyCompany.Database.InvProcessColUpdateById(CurrentProcesID, CType(txtWages.Value, Double), CType(txtRate.Value, Double), txtWorkerCategory.SelectedValue, _
                                                   txtWorker.SelectedValue, txtAssignDate.Value, _
                                                   txtWorkerDelDate.Value, txtCompletedDate.Value, txtLocation.SelectedValue, _
                                                   txtPaid.SelectedValue, txtProcessStatus.SelectedValue, txtProcessRemark.Text)
        RET = MasterStatus.Modify

        GetAllProcess()

        dgProcess.CurrentCell = dgProcess.Rows(RowIndex).Cells("Process")
        ShowProcess(RowIndex)
        RowIndex = Nothing
        MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, gbLogItem.ActionENum.Modify, "Update Job Card : " & txtInvNum.Text, JobID)

        ' The job card is closed only when its status is 1 and the database reports every step
        ' completed. The status is set to 2 and saved through the job-card button's handler, which
        ' also logs the change and sets RET.
        If txtStatus.SelectedValue = 1 And MyCompany.Database.InvProcessColAllProcessCompletedByInvLineId(JobID) Then
            txtStatus.SelectedValue = CType(2, JobCardStatusEnum)
            cmdUpdateJobCard.PerformClick()
            manager.MsgBox("All process of this job is now completed.", MsgBoxStyle.OkOnly, "")

        End If
    End Sub

    ''' <summary>
    ''' Writes only the header fields (status, remark, delivery, trial and final location) and
    ''' leaves the steps alone. It runs both from its own button and from PerformClick after a step
    ''' save.
    ''' </summary>
    Private Sub cmdUpdateJobCard_Click(sender As Object, e As EventArgs) Handles cmdUpdateJobCard.Click
        MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, gbLogItem.ActionENum.Modify, "Update Job Card : " & txtInvNum.Text, JobID)
        MyCompany.Database.invoiceitemsUpdateById(JobID, txtStatus.SelectedValue, txtRemark.Text, _
                                                  txtDelivered.SelectedValue, txtDeliveredDate.Value, txtTrialDate.Value, _
                                                  txtTrialDone.SelectedValue, txtFinalLocation.SelectedValue)
        RET = MasterStatus.Modify
    End Sub

    Private Sub dgProcess_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgProcess.CellContentClick

    End Sub


    Private Sub GbDateBox1_TextChanged(sender As Object, e As EventArgs) Handles txtDeliveredDate.TextChanged

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub cmdCLose_Click(sender As Object, e As EventArgs) Handles cmdCLose.Click
        Me.Close()

    End Sub

    Private Sub txtWorkerCategory_Validating(sender As Object, e As CancelEventArgs) Handles txtWorkerCategory.Validating


    End Sub

    Private Sub txtDelivered_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtDelivered.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Choosing delivery value 2 fills in the delivered date only when it is empty; an existing
    ''' date is kept.
    ''' </summary>
    Private Sub txtDelivered_Validating(sender As Object, e As CancelEventArgs) Handles txtDelivered.Validating

        If txtDelivered.SelectedValue = 2 Then
            If IsNothing(txtDeliveredDate.Value) Then

                txtDeliveredDate.Value = MyCompany.Company.CurrentDate
            End If


        End If

    End Sub


    Private Sub GbButton3_Click(sender As Object, e As EventArgs) Handles GbButton3.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The button is disabled while the report is built so it cannot be started twice. The template
    ''' is loaded and compiled, then given a DataSet whose five tables are named to match its data
    ''' sources; the index-based renames rely on the order in which the tables are added. Copies are
    ''' added so the DataSet owns its own tables and leaves the tables bound to the grids untouched.
    ''' </summary>
    Private Sub GbButton1_Click_1(sender As Object, e As EventArgs) Handles GbButton1.Click
        GbButton1.Enabled = False
        Dim report = New Stimulsoft.Report.StiReport()
        report.Load("Default\Reports\ALT001.mrt")
        RWM(report)


        report.Compile()

        Dim Rdata = New DataSet

        Dim company As New List(Of company)

        company.Add(MyCompany.Company)

        Rdata.EnforceConstraints = False
        Rdata.Tables.Add(manager.ConvertToDataTable(company))
        Rdata.Tables(0).TableName = "company"

        Rdata.Tables.Add(VoucherItemTbl.Copy)
        Rdata.Tables(1).TableName = "VoucherItem"

        ' Only the step last shown in the editor goes into the report, selected by
        ' CurrentProcesID.
        Rdata.Tables.Add(CreateTable(CurrentProcesID))
        Rdata.Tables(2).TableName = "VoucherItemProcess"

        Rdata.Tables.Add(VoucherMsr.Copy)
        Rdata.Tables(3).TableName = "VoucherItemMsr"

        Rdata.Tables.Add(VoucherAttachments.Copy)
        Rdata.Tables(4).TableName = "VoucherItemAttachment"


        report.RegData(Rdata)



        report.Show()

        ' The DataSet is disposed right after Show is called, and then the button is enabled
        ' again.
        Rdata.Dispose()
        GbButton1.Enabled = True


    End Sub
    ''' <summary>
    ''' Clone copies the step table's schema without its rows. The Worker column is made nullable in
    ''' the clone so a step row with no worker can be imported. If no row matches the id, indexing
    ''' the empty Select result raises an exception.
    ''' </summary>
    Private Function CreateTable(ByVal ID As Integer) As DataTable

        Dim Rtbl As DataTable = VoucherProcess.Clone
        Rtbl.Columns("Worker").AllowDBNull = True
        ' The step is looked up by its id column; under Mono the loaded table has no primary key
        ' for Rows.Find.
        Rtbl.ImportRow(VoucherProcess.Select("id=" & ID)(0))
        ' The returned table holds the single matching step.
        Return Rtbl
    End Function

    Private Sub drAttachment_CurrentItemIndexChanged(sender As Object, e As EventArgs) Handles drAttachment.CurrentItemIndexChanged

    End Sub

    ''' <summary>
    ''' The image is loaded from the path shown in the item's txtpath box. The PictureBox receives a
    ''' clone and the loaded copy is disposed. The previous image is captured before the swap and
    ''' disposed after it, so the control never paints a disposed image and repeated redraws do not
    ''' pile up undisposed images.
    ''' </summary>
    Private Sub drAttachment_DrawItem(sender As Object, e As Microsoft.VisualBasic.PowerPacks.DataRepeaterItemEventArgs) Handles drAttachment.DrawItem

        Dim Img As Image = manager.GetImageFromPath(e.DataRepeaterItem.Controls.Item("txtpath").Text)
        Dim Pic As PictureBox = CType(e.DataRepeaterItem.Controls.Item("picAttachment"), PictureBox)
        Dim OldImg As Image = Pic.Image
        If Img Is Nothing Then
            Pic.Image = Nothing
        Else
            Pic.Image = CType(Img.Clone, Image)
            Img.Dispose()
        End If
        If OldImg IsNot Nothing Then
            OldImg.Dispose()
        End If

    End Sub

    Private Sub drAttachment_ItemValueNeeded(sender As Object, e As Microsoft.VisualBasic.PowerPacks.DataRepeaterItemValueEventArgs) Handles drAttachment.ItemValueNeeded


    End Sub
End Class
