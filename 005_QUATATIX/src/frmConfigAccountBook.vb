' Lets the user edit an account-book report's settings in a modal dialog. ShowConfig binds the
' period, account and date controls to the passed report through one BindingSource, starts an edit
' and waits until the dialog closes. OK checks the choices, copies extra account details onto the
' report and commits the edit. Cancel or any other close cancels it.
Imports QUATATIX.bradeRix.Common.Common

Public Class frmConfigAccountBook

    ''' <summary>
    ''' Holds the report given to ShowConfig, so ShowConfig must run before any handler. The
    ''' handlers read the report back through DataSource.
    ''' </summary>
    Private BS As New BindingSource
    Public Overloads Function ShowConfig(ByRef RPT As gbReport, ByVal C As AccountBookConfiguration) As DialogResult

        BS.DataSource = RPT
        ' The edit starts before the bindings because OnPropertyChanged pushes each control change
        ' into the report at once.
        RPT.BeginEdit()
        With txtReportPeriod
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .DataSource = EnumHelper.ToList(GetType(ReportPeriodEnum), False)
            .DataBindings.Add("SelectedValue", BS, "ReportPeriod", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAccount
            .Columns.Add("title", "Account", True, True, 0, gbDgvComboColumn.SearchMethodEmum.StartsWith)
            .Columns.Add("code", "Code", True, True, 1, gbDgvComboColumn.SearchMethodEmum.StartsWith)

            .DisplayMember = "Title"
            .ValueMember = "PKID"
            .DataSource = MyCompany.Database.AccountSelectAll(True)
            ' The passed configuration narrows the account list and sets its search method before
            ' the selected value is bound.
            .FilterColumn(C.AccountSearchFilter)
            .Columns.ActiveSearchColumn.SearchMethod = C.AccountFilterMethod
            .DataBindings.Add("Value", BS, "AccountID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        manager.SetDateFormat(New gbDateTimePicker() {txtStartDate, txtEndDate})
        txtStartDate.DataBindings.Add("Value", BS, "StartDate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEndDate.DataBindings.Add("Value", BS, "EndDate", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.ShowDialog()
        Return Me.DialogResult
    End Function

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        If IsNothing(txtAccount.SelectedItem) Then
            manager.MsgBox("Please select Account!", MsgBoxStyle.Critical, "")
            txtAccount.Focus()
            Exit Sub
        End If

        ' Only an end date strictly earlier than the start date is rejected, so equal dates pass.
        If CType(BS.DataSource, gbReport).EndDate < CType(BS.DataSource, gbReport).StartDate Then
            manager.MsgBox("The period must not end before it starts!", MsgBoxStyle.Critical, "")
            txtEndDate.Focus()
            Exit Sub
        End If

        ' These fields have no bound control. They are read from the chosen account row just
        ' before EndEdit commits.
        CType(BS.DataSource, gbReport).AccountName = txtAccount.SelectedItem(txtAccount.DisplayMember)
        CType(BS.DataSource, gbReport).AccType = txtAccount.SelectedItem("AccType")
        CType(BS.DataSource, gbReport).GroupNature = CInt(txtAccount.SelectedItem("GroupNature"))
        BS.EndEdit()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        BS.CancelEdit()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmConfigAccountBook_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by the title bar leaves DialogResult other than OK, so the edit is cancelled
        ' here too. Disposing means each instance can be shown only once.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then BS.CancelEdit()
        Me.Dispose()
    End Sub

    Private Sub txtAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtAccount_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)

    End Sub
End Class
