''' <summary>
''' Lets the user set a gbReport's end date and report period in a modal dialog, then either keeps
''' or rolls back the changes. ConfigReport stores the report, binds the controls to it through a
''' BindingSource, calls BeginEdit and shows the dialog. Clicking GbButton1 commits with EndEdit,
''' and any other way of closing calls CancelEdit.
''' </summary>
Public Class frmConfigReceivables
    Private WithEvents RPT As gbReport
    Private BS As New BindingSource
    ''' <summary>
    ''' Returns OK only after GbButton1 commits the edit.
    ''' </summary>
    Public Function ConfigReport(ByRef r As gbReport) As Windows.Forms.DialogResult
        RPT = r
        Call BindControl()
        Me.ShowDialog()
        Return Me.DialogResult
    End Function
    Private Sub BindControl()
        manager.SetDateFormat(New gbDateTimePicker() {Me.txtEndDate})
        BS.DataSource = RPT
        ' Bound controls write to the report as soon as each value changes, so BeginEdit here is
        ' what lets CancelEdit restore the earlier values.
        RPT.BeginEdit()
        'bind display fields to BS
        Me.txtEndDate.DataBindings.Add("Value", BS, "EndDate", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.txtReportPeriod.DisplayMember = "Value"
        Me.txtReportPeriod.ValueMember = "Key"
        ' The list's Key and Value fields match the ValueMember and DisplayMember set above, so
        ' SelectedValue holds the enum key.
        Me.txtReportPeriod.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.ReportPeriodEnum), False)
        Me.txtReportPeriod.DataBindings.Add("SelectedValue", BS, "ReportPeriod", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub
    Private Sub frmConfigReceivables_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Handles closing with the window's close box, where no button handler ran.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then RPT.CancelEdit()
        Me.Dispose()
    End Sub

    Private Sub frmConfigReceivables_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles GbButton1.Click
        RPT.EndEdit()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        RPT.CancelEdit()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Dispose()
    End Sub
End Class
