''' <summary>
''' Period choice for the sales register: a report period or a date range. It edits the caller's
''' gbReport in place; OK keeps the changes and Cancel or closing the window drops them.
''' </summary>
Public Class frmConfigSalesRegister

    Private WithEvents RPT As gbReport
    Private BS As New BindingSource

    Private Sub BindControl()
        manager.SetDateFormat(New gbDateTimePicker() {txtStartDate, txtEndDate})

        BS.DataSource = RPT
        ' The edit begins before the bindings attach, since OnPropertyChanged writes every change
        ' straight into RPT. Cancel rolls those changes back with CancelEdit and OK keeps them
        ' with EndEdit.
        RPT.BeginEdit()

        txtStartDate.DataBindings.Add("Value", BS, "StartDate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEndDate.DataBindings.Add("Value", BS, "EndDate", False, DataSourceUpdateMode.OnPropertyChanged)

        txtReportPeriod.DisplayMember = "Value"
        txtReportPeriod.ValueMember = "Key"
        txtReportPeriod.DataSource = EnumHelper.ToList(GetType(ReportPeriodEnum), False)
        txtReportPeriod.DataBindings.Add("SelectedValue", BS, "ReportPeriod", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    ''' <summary>
    ''' RPT must be set before BindControl runs, because BindControl binds to that object and begins
    ''' editing it.
    ''' </summary>
    Function ShowConfig(ByRef r As gbReport) As DialogResult
        RPT = r
        BindControl()
        Me.ShowDialog()
        Return Me.DialogResult
    End Function

    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles GbButton1.Click
        If RPT.EndDate < RPT.StartDate Then
            manager.MsgBox("The period must not end before it starts!", MsgBoxStyle.Critical, "")
            txtEndDate.Focus()
            Exit Sub
        End If
        RPT.EndEdit()
        Me.DialogResult = vbOK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        RPT.CancelEdit()
        Me.DialogResult = vbCancel
        Me.Dispose()
    End Sub

    Private Sub frmConfigSalesRegister_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing the window with its close box is a cancel too. After EndEdit this does nothing.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then RPT.CancelEdit()
        Me.Dispose()
    End Sub
End Class
