''' <summary>
''' Modal dialog that collects a quick-find request into a QuickFindReport: a barcode or invoice
''' number, or a customer chosen from a filterable grid. ShowConfigReport presets the result to
''' Cancel, binds the controls to the report and the customer table, and then shows the form. The
''' look-in choice switches which panel is visible. The search text filters the grid through BSCust.
''' OK writes the chosen value into RPT and commits BS, while Cancel or closing discards pending
''' edits.
''' </summary>
Public Class frmQuickFind

    Private BS As New BindingSource
    Public Property RPT As QuickFindReport
    Public Property CustomerDataSource As DataTable
    Private Property BSCust As New BindingSource

    Function ShowConfigReport(ByVal R As QuickFindReport, ByVal DSCust As DataTable) As DialogResult

        RPT = R
        ' Defaults to the first look-in choice, so txtLookIn's binding starts on value 0, the
        ' barcode panel.
        RPT.LookIN = 0
        ' Preset so that a close without OK reports Cancel to the caller.
        DialogResult = Windows.Forms.DialogResult.Cancel
        CustomerDataSource = DSCust
        BindControls()
        Me.ShowDialog()
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            R = RPT
        End If
        Return DialogResult

    End Function

    Private Sub BindControls()

        ' Display and value members are set before DataSource so the list binds straight to the
        ' Key/Value pairs. SelectedValue then yields the enum key that RPT's properties are bound
        ' to.
        txtLookIn.DisplayMember = "Value"
        txtLookIn.ValueMember = "Key"
        txtLookIn.DataSource = EnumHelper.ToList(GetType(QUATATIX.bradeRix.Common.Common.QuickFindLookINEnum), False)

        txtSearchBy.DisplayMember = "Value"
        txtSearchBy.ValueMember = "Key"
        txtSearchBy.DataSource = EnumHelper.ToList(GetType(QUATATIX.bradeRix.Common.Common.QuickFindFindByEnum), False)

        BSCust.DataSource = CustomerDataSource
        BS.DataSource = RPT

        dgCust.AutoGenerateColumns = False
        dgCust.DataSource = BSCust


        ' OnPropertyChanged pushes every selection or keystroke into RPT at once, so CancelEdit on
        ' close is what discards them.
        txtLookIn.DataBindings.Add("SelectedValue", BS, "LookIN", False, DataSourceUpdateMode.OnPropertyChanged)
        txtSearchBy.DataBindings.Add("SelectedValue", BS, "FindBy", False, DataSourceUpdateMode.OnPropertyChanged)
        txtSearch.DataBindings.Add("Text", BS, "SearchTerm", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    Private Sub frmQuickFind_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any result other than Cancel commits the bound values into RPT.
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel Then
            BS.CancelEdit()
        Else
            BS.EndEdit()
        End If
        ' The form is disposed on every close, so each ShowConfigReport call needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub frmQuickFind_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes through disposal alone and leaves DialogResult at whatever was last
            ' set.
            Me.Dispose()
        End If
    End Sub

    Private Sub frmQuickFind_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub frmQuickFind_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        BS.CancelEdit()
        Me.Close()
    End Sub

    Private Sub txtLookIn_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtLookIn.SelectedIndexChanged
    ' Errors, such as a SelectedValue that CInt cannot convert, are skipped and leave the panels
    ' unchanged.
    On Error Resume Next
        If Not IsNothing(txtLookIn.SelectedValue) Then
            ' Exactly one panel is shown per look-in key. Keys other than 0–2 change nothing.
            Select Case CInt(txtLookIn.SelectedValue)
                Case 0
                    pnlBarcode.Visible = True
                    pnlInvoice.Visible = False
                    pnlCustomerInfo.Visible = False
                Case 1
                    pnlInvoice.Visible = True
                    pnlCustomerInfo.Visible = False
                    pnlBarcode.Visible = False
                Case 2
                    pnlInvoice.Visible = False
                    pnlCustomerInfo.Visible = True
                    pnlBarcode.Visible = False
            End Select
        End If
        Exit Sub
    End Sub

    Private Sub FlowLayoutPanel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles FlowLayoutPanel1.Paint

    End Sub

    Private Sub txtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
    On Error Resume Next
        ' Search-by keys start at 1, so subtracting 1 maps key 1 to title through key 5 to email.
        ' For example, key 3 with text "ab" gives the filter company like '%ab%'. Other keys keep
        ' the previous filter.
        Select Case CInt(txtSearchBy.SelectedValue) - 1
            Case 0
                BSCust.Filter = "title like '%" & txtSearch.EscapeSring & "%'"
            Case 1
                BSCust.Filter = "mobile like '%" & txtSearch.EscapeSring & "%'"
            Case 2
                BSCust.Filter = "company like '%" & txtSearch.EscapeSring & "%'"
            Case 3
                BSCust.Filter = "code like '%" & txtSearch.EscapeSring & "%'"
            Case 4
                BSCust.Filter = "email like '%" & txtSearch.EscapeSring & "%'"
        End Select
        Exit Sub
    End Sub

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
    On Error Resume Next
        ' Keys 0 and 1 both store their box's text in InvoiceNumber. Setting DialogResult to OK is
        ' what closes the modal form.
        Select Case CInt(txtLookIn.SelectedValue)
            Case 0
                Me.DialogResult = Windows.Forms.DialogResult.OK
                RPT.InvoiceNumber = txtBarcode.Text
                BS.EndEdit()
            Case 1
                Me.DialogResult = Windows.Forms.DialogResult.OK
                RPT.InvoiceNumber = txtInvoice.Text
                BS.EndEdit()
            Case 2
                ' With no customer row selected, DialogResult is not set, so the dialog stays
                ' open.
                If Not IsNothing(BSCust.Current) Then
                    ' The PKID column of the selected grid row becomes the report's CustomerID.
                    RPT.CustomerID = CInt(CType(BSCust.Current, DataRowView).Row.Item("PKID"))
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    BS.EndEdit()
                End If
        End Select
        Exit Sub
    End Sub

    Private Sub txtInvoice_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInvoice.TextChanged

    End Sub

    Private Sub txtInvoice_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtInvoice.Validating
        ' Runs when focus leaves the box, so cmdOk reads the text after manager.AutoInvoiceNumber
        ' has replaced it.
        txtInvoice.Text = manager.AutoInvoiceNumber(txtInvoice.Text)
    End Sub

    Private Sub txtBarcode_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyDown
        ' A scanner types the number and ends it with Enter, which finds it; the first character
        ' alone would be searched if every change found. cmdOk's DialogResult is OK, so the click
        ' also closes the dialog.
        If e.KeyCode = Keys.Enter Then cmdOk.PerformClick()
    End Sub

    Private Sub pnlInvoice_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles pnlInvoice.Paint

    End Sub
End Class
