''' <summary>
''' Lets the user set a gbReport's start and end dates, report period and voucher type in a modal
''' dialog. ConfigReport stores the report, binds the controls to it through one BindingSource and
''' shows the form. Changes go into the report as they happen, inside an edit that OK commits with
''' EndEdit and that cancel or any other close rolls back with CancelEdit.
''' </summary>
Public Class frmConfigVoucherRegister

    Private WithEvents RPT As gbReport
    Private BS As New BindingSource

    Private Sub BindControl()
        Dim _dt As DataTable
        Dim _dv As DataView
        Dim _dr As DataRow

        manager.SetDateFormat(New gbDateTimePicker() {txtStartDate, txtEndDate})

        BS.DataSource = RPT
        RPT.BeginEdit()

        txtStartDate.DataBindings.Add("Value", BS, "StartDate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEndDate.DataBindings.Add("Value", BS, "EndDate", False, DataSourceUpdateMode.OnPropertyChanged)

        txtReportPeriod.DisplayMember = "Value"
        txtReportPeriod.ValueMember = "Key"
        txtReportPeriod.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.ReportPeriodEnum), False)
        txtReportPeriod.DataBindings.Add("SelectedValue", BS, "ReportPeriod", False, DataSourceUpdateMode.OnPropertyChanged)

        '----------------------------------------------------------------------
        ' Load Voucher Type
        '
        _dt = MyCompany.Database.VoucherTypeSelectAll
        ' Adds an "All" row with id 0 to the loaded table. Sorting by id puts it first when real
        ' ids are above zero.
        _dr = _dt.NewRow
        _dr("id") = 0
        _dr("title") = "All"
        _dt.Rows.Add(_dr)
        _dr = Nothing
        _dv = _dt.DefaultView
        _dv.Sort = "id"

        txtVcType.DisplayMember = "Title"
        txtVcType.ValueMember = "id"
        txtVcType.DataSource = _dv

        txtVcType.DataBindings.Add("SelectedValue", BS, "VcType", False, DataSourceUpdateMode.OnPropertyChanged)
        '
        '----------------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' Sets RPT before BindControl, which needs it. Blocks until the dialog closes, then returns
    ''' its result.
    ''' </summary>
    Function ConfigReport(ByRef r As gbReport) As DialogResult
        RPT = r
        BindControl()
        Me.ShowDialog()
        Return Me.DialogResult
    End Function

    Private Sub lblVcType_Click(sender As Object, e As EventArgs) Handles lblVcType.Click

    End Sub

    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles GbButton1.Click
        ' Keeps the dialog open when the end date is earlier than the start date. Equal dates are
        ' accepted.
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

    Private Sub frmConfigVoucherRegister_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' A close that is not OK, such as the window's close box, also discards the edits.
        If Me.DialogResult <> DialogResult.OK Then RPT.CancelEdit()
        Me.Dispose()
    End Sub
End Class
