' Shows a modal dialog that edits one VoucherPosting through a BindingSource. Add binds the amount
' type, amount and account controls to the posting, opens an edit on it and blocks on ShowDialog.
' The OK, Cancel and end-of-list handlers set the status field, then commit or cancel the edit and
' close the form. Add returns that status to the caller. Selecting an account also shows its
' balance up to the voucher date.
Imports Group = System.Data.DataRow

Public Class frmAddPosting
    Dim BS As New BindingSource
    ''' <summary>
    ''' Starts as FormCancel, so closing the window any way other than OK reports a cancel.
    ''' </summary>
    Dim isDataUpdated As Common.MasterStatus = Common.MasterStatus.FormCancel

    ''' <summary>
    ''' cfg is late-bound. Only InvoiceConfiguration, ReceiptConfiguration and PaymentConfiguration
    ''' set a search filter; any other type leaves the account search unfiltered.
    ''' </summary>
    Public Function Add(ByRef P As VoucherPosting, ByRef cfg As Object) As Common.MasterStatus
        BS.DataSource = P
        txtAmtType.DisplayMember = "Value"
        txtAmtType.ValueMember = "Key"

        txtAmtType.DataSource = EnumHelper.ToList(GetType(Common.AmountEnum), False)

        txtAmtType.DataBindings.Add("SelectedValue", BS, "AmtType", False, DataSourceUpdateMode.OnPropertyChanged)
        txtAmount.DataBindings.Add("Value", BS, "TmpAmt", False, DataSourceUpdateMode.OnPropertyChanged)

        Me.txtAccount.Columns.Add("title", "Account", True, True, 0, gbDgvComboColumn.SearchMethodEmum.FindExact)
        Me.txtAccount.Columns.Add("code", "Code", True, True, 1, gbDgvComboColumn.SearchMethodEmum.FindExact)

        Me.txtAccount.DisplayMember = "title"
        Me.txtAccount.ValueMember = "pkid"
        Me.txtAccount.DataSource = MyCompany.Database.AccountSelectAll(True)

        Select Case cfg.GetType()
            Case GetType(InvoiceConfiguration)
                Me.txtAccount.FilterColumn(cfg.CustomerFilterColumn)
                Me.txtAccount.Columns.ActiveSearchColumn.SearchMethod = cfg.CustomerFilterMethod
            Case GetType(ReceiptConfiguration), GetType(PaymentConfiguration)
                Me.txtAccount.FilterColumn(cfg.AccountSearchFilter)
                Me.txtAccount.Columns.ActiveSearchColumn.SearchMethod = cfg.AccountFilterMethod
        End Select

        txtAccount.DataBindings.Add("Value", BS, "AccId", False, DataSourceUpdateMode.OnPropertyChanged)

        ' Opens an edit on the posting before the dialog shows. OK ends it with BS.EndEdit, and
        ' both cancel paths call BS.CancelEdit.
        P.BeginEdit()
        Me.ShowDialog()
        Return isDataUpdated

    End Function

    Private Sub frmAddPosting_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form on close, so this instance can't be shown again once Add returns.
        Me.Dispose()
    End Sub

    Private Sub frmAddPosting_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

  
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' OK does nothing while no account is selected, and the dialog stays open.
        If Not IsNothing(txtAccount.SelectedItem) Then
            Dim P As VoucherPosting = CType(BS.DataSource, VoucherPosting)
            ' The binding carries only AccId, so the account title is copied into AccName by hand.
            P.AccName = txtAccount.SelectedItem("title")
            Me.BS.EndEdit()
            isDataUpdated = Common.MasterStatus.Update
            Me.Close()
        End If
    End Sub
    Private Sub txtAccount_EndOfList()

    End Sub

    Private Sub txtAccount_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtAccount_SelectedValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        isDataUpdated = Common.MasterStatus.FormCancel
        BS.CancelEdit()
        Me.Close()
    End Sub

    Private Sub txtAccount_Validated(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtAccount_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)

    End Sub


    Private Sub txtAccount_DataRowSelected(r As DataRowView) Handles txtAccount.DataRowSelected


        If Not IsNothing(r) Then
            Dim bal As Decimal
            Dim grpNature = r("GroupNature")
            ' GroupNature 1 sums postings from the system opening-balance date, and 2 from the
            ' active financial year's start, both up to the voucher date. Any other value leaves
            ' bal at zero.
            If grpNature = 1 Then

                bal = MyCompany.Database.VoucherPostingAccBalByAccID(Common.SysOpBalDate, CType(BS.DataSource, VoucherPosting).VcDate, r("PKID"))
            ElseIf grpNature = 2 Then

                bal = MyCompany.Database.VoucherPostingAccBalByAccID(MyCompany.ActiveFY.FyStartDate, CType(BS.DataSource, VoucherPosting).VcDate, r("PKID"))
            End If
            lblBalance.Text = manager.GetBalanceWithCur(bal)
        End If
    End Sub

    ''' <summary>
    ''' Reaching the end of the account list discards the edit and returns PostEntryNewRequest
    ''' instead of a posting.
    ''' </summary>
    Private Sub txtAccount_EndOfList1() Handles txtAccount.EndOfList
        BS.CancelEdit()
        isDataUpdated = Common.MasterStatus.PostEntryNewRequest
        Me.Close()
    End Sub

    Private Sub txtAccount_TextChanged(sender As Object, e As EventArgs) Handles txtAccount.TextChanged

    End Sub
End Class
