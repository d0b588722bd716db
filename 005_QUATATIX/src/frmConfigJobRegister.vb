''' <summary>
''' Lets the user edit a gbReport's filter settings in a modal dialog and then keep or discard the
''' changes. ConfigReport stores the report in RPT and calls BindControl, which points one
''' BindingSource at it, starts an edit on it, and binds every date picker and combo box to its
''' properties. BindControl must run after RPT is set and before ShowDialog. The OK button calls
''' EndEdit and closes with OK. Any other close reaches FormClosing with a result other than OK,
''' which calls CancelEdit so the report's values are reverted.
''' </summary>
Public Class frmConfigJobRegister
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The single binding source behind every control, so all of them read and write the same RPT
    ''' object.
    ''' </summary>
    Private BS As New BindingSource
    Private WithEvents RPT As gbReport


    Private Sub BindControl()

        Dim ctrls(1) As gbDateTimePicker
        ctrls(0) = txtStartDate
        ctrls(1) = txtEndDate
        manager.SetDateFormat(ctrls)

        ' BeginEdit comes before any binding is added, so every value the controls push into RPT
        ' falls inside the edit that EndEdit or CancelEdit later ends.
        BS.DataSource = RPT
        RPT.BeginEdit()
     
        ' OnPropertyChanged writes each change to RPT as soon as the control's value changes,
        ' rather than waiting for the control to lose focus.
        txtStartDate.DataBindings.Add("Value", BS, "StartDate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEndDate.DataBindings.Add("Value", BS, "EndDate", False, DataSourceUpdateMode.OnPropertyChanged)


        txtReportPeriod.DisplayMember = "Value"
        txtReportPeriod.ValueMember = "Key"
        txtReportPeriod.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.ReportPeriodEnum), False)
        txtReportPeriod.DataBindings.Add("SelectedValue", BS, "ReportPeriod", False, DataSourceUpdateMode.OnPropertyChanged)

        txtDateLookUp.DisplayMember = "Value"
        txtDateLookUp.ValueMember = "Key"
        txtDateLookUp.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.LookUpDateEnum), False)
        txtDateLookUp.DataBindings.Add("SelectedValue", BS, "DateLoockUp", False, DataSourceUpdateMode.OnPropertyChanged)

        ' A placeholder row with pkid 0 and the title "Any" is added to the process list. Sorting
        ' on pkid puts it ahead of every process with a larger id.
        Dim dt As DataTable = MyCompany.Database.ProcessSelect()
        Dim row As DataRow = dt.NewRow
        row("pkid") = 0
        row("title") = "Any"
        dt.Rows.Add(row)
        row = Nothing
        Dim dv As DataView = dt.DefaultView
        dv.Sort = "pkid"
        txtProcess.DisplayMember = "Title"
        txtProcess.ValueMember = "pkid"
        txtProcess.DataSource = dv
        txtProcess.DataBindings.Add("SelectedValue", BS, "Process", False, DataSourceUpdateMode.OnPropertyChanged)


        dt = New DataTable
        dt = MyCompany.Database.WorkerSelectAll()
        ' Two placeholder rows are added: -1 for "Any" and 0 for "Not Allocated". After sorting on
        ' pkid, workers with ids 3 and 7 appear in the order Any, Not Allocated, 3, 7. The
        ' selected pkid is written to the report's AccountID.
        row = dt.NewRow
        row("pkid") = -1
        row("title") = "Any"
        dt.Rows.Add(row)
        row = dt.NewRow
        row("pkid") = 0
        row("title") = "Not Allocated"
        dt.Rows.Add(row)
        row = Nothing
        dv = dt.DefaultView
        dv.Sort = "pkid"
        txtWorkers.DisplayMember = "Title"
        txtWorkers.ValueMember = "pkid"
        txtWorkers.DataSource = dv
        txtWorkers.DataBindings.Add("SelectedValue", BS, "AccountID", False, DataSourceUpdateMode.OnPropertyChanged)


        txtJobCardStatus.DisplayMember = "Value"
        txtJobCardStatus.ValueMember = "Key"
        txtJobCardStatus.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.JobCardStatusEnum), True)
        txtJobCardStatus.DataBindings.Add("SelectedValue", BS, "JobCardStatus", False, DataSourceUpdateMode.OnPropertyChanged)

        txtProcessStatus.DisplayMember = "Value"
        txtProcessStatus.ValueMember = "Key"
        txtProcessStatus.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.ProcessStatusEnum), False)
        txtProcessStatus.DataBindings.Add("SelectedValue", BS, "ProcessStatus", False, DataSourceUpdateMode.OnPropertyChanged)

        txtDelStatus.DisplayMember = "Value"
        txtDelStatus.ValueMember = "Key"
        txtDelStatus.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.DeliveryStatusEnum), True)
        txtDelStatus.DataBindings.Add("SelectedValue", BS, "DelSatus", False, DataSourceUpdateMode.OnPropertyChanged)


        txtPrioirty.DisplayMember = "Value"
        txtPrioirty.ValueMember = "Key"
        txtPrioirty.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.priorityEnum), True)
        txtPrioirty.DataBindings.Add("SelectedValue", BS, "Prioirty", False, DataSourceUpdateMode.OnPropertyChanged)


        txtTrialStatus.DisplayMember = "Value"
        txtTrialStatus.ValueMember = "Key"
        txtTrialStatus.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.TrialStatusEmum), True)
        txtTrialStatus.DataBindings.Add("SelectedValue", BS, "TrialSatus", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    ''' <summary>
    ''' Returns the dialog's result once ShowDialog ends. If the result is OK, r holds the edited
    ''' values. Otherwise CancelEdit has already been called on it.
    ''' </summary>
    Public Function ConfigReport(ByRef r As gbReport) As DialogResult
        RPT = r
        BindControl()
        Me.ShowDialog()
        Return Me.DialogResult
    End Function
    Private Sub frmConfigJobRegister_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This catches every close that did not come through the OK button, such as the window's
        ' close box. In each of those cases the report's pending changes are discarded.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            RPT.CancelEdit()
        End If
        Me.Dispose()
    End Sub
    Private Sub frmConfigJobRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub GbButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GbButton1.Click
        ' EndEdit runs before DialogResult is set to OK, so FormClosing sees OK and skips
        ' CancelEdit.
        RPT.EndEdit()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtReportPeriod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportPeriod.SelectedIndexChanged

    End Sub

    Private Sub txtReportPeriod_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportPeriod.SelectedValueChanged

    End Sub

    Private Sub txtJobCardStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJobCardStatus.SelectedIndexChanged

    End Sub

    Private Sub txtWorkers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWorkers.SelectedIndexChanged

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' This handler reverts the report, sets the result to Cancel and disposes the form without
        ' calling Close.
        RPT.CancelEdit()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Dispose()

    End Sub

    Private Sub txtStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartDate.ValueChanged

    End Sub
End Class
