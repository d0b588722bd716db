' Lists the current company's vouchers for a chosen period and voucher type, and opens a selected
' voucher in its own editing form. ShowReport sets default report settings, then Config lets the
' user change them in a dialog. When the dialog is accepted, ExecuteSQL queries the database and
' binds the result to the grid through a BindingSource. Double-clicking a row or pressing Enter
' opens that row's voucher as a child registered with the linker, and a child's refresh request
' requeries the grid.
Imports QUATATIX.bradeRix.Tables
Imports QUATATIX.bradeRix.Enumerations
Imports QUATATIX.bradeRix.Common

Public Class frmVoucherRegister
    ''' <summary>
    ''' Holds the report settings and the last query result; Config, ExecuteSQL and ShowReport all
    ''' read or write it.
    ''' </summary>
    Private Rpt As New gbReport(MyCompany)
    Private WithEvents pLinker As New gbLinker(Me)
    ''' <summary>
    ''' Sits between the result table and the grid, so BS.Current gives OpenVoucher the selected
    ''' row.
    ''' </summary>
    Private BS As New BindingSource
    ''' <summary>
    ''' On RefreshParent the list is reloaded before the child is invoked again; on ChildClosed the
    ''' child is dropped from the linker.
    ''' </summary>
    Private Sub pLinker_ChildNotifying(ByVal e As gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        Select Case e.TaskPerform
            Case gbLinker.gbTask.RefreshParent
                ExecuteSQL()
                e.Child.InvokeChild()
            Case gbLinker.gbTask.ChildClosed
                pLinker.RemoveChild(e.Child)
        End Select
    End Sub


    ''' <summary>
    ''' Does nothing when no row is current or when the row's VcType matches no case. Each branch
    ''' registers the new form with the linker and sets the row's Pkid as its ContentID before
    ''' calling Edit.
    ''' </summary>
    Private Sub OpenVoucher()
        If Not IsNothing(BS.Current) Then
            Dim R As DataRowView = BS.Current
            Select Case CInt(R("VcType"))
                Case VoucherEnum.CashReceipt
                    Dim CRFrm As New frmReceipt
                    Dim Item As ChildLinker = pLinker.AddChild(CRFrm)
                    Item.ContentID = R("Pkid")
                    CRFrm.Edit(Item)

                ' Rows whose VcType is 6 open in the journal form.
                Case 6
                    Dim Frm As New frmJournal
                    Dim Item As ChildLinker = pLinker.AddChild(Frm)
                    Item.ContentID = R("Pkid")
                    Frm.Edit(Item)
                Case VoucherEnum.CashPayment
                    Dim Frm As New frmPayment
                    Dim Item As ChildLinker = pLinker.AddChild(Frm)
                    Item.ContentID = R("Pkid")
                    Frm.Edit(Item)
                Case VoucherEnum.CashInvoice
                    Dim Frm As New frmInvoice
                    Dim Item As ChildLinker = pLinker.AddChild(Frm)
                    Item.ContentID = R("Pkid")
                    Frm.Edit(Item, False)
                Case VoucherEnum.Payroll
                    Dim Frm As New frmPayroll
                    Dim Item As ChildLinker = pLinker.AddChild(Frm)
                    Item.ContentID = R("Pkid")
                    Frm.Edit(Item)
            End Select
        End If

    End Sub

    Private Sub Config()
        ' The result is stored in the form's DialogResult so ShowReport can check it after its
        ' first call.
        DialogResult = frmConfigVoucherRegister.ConfigReport(Rpt)
        If DialogResult = Windows.Forms.DialogResult.OK Then ExecuteSQL()
    End Sub

    Private Sub ExecuteSQL()
        manager.DoubleBuffered(Me.dgRecords.Grid, True)
        With dgRecords
            .Focus()
            ' Each run replaces Rpt.Table with a new query result, using Rpt's dates and voucher
            ' type.
            Rpt.Table = MyCompany.Database.VoucherRegisterRpt(Rpt.StartDate, Rpt.EndDate, MyCompany.Company, Rpt.VcType)
            BS.DataSource = Rpt.Table
            .DataSource = BS
        End With
        lblPeriod.Text = ReportTitle(Rpt, False)

    End Sub

    Private Sub cmdGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click
        Config()
    End Sub

    Private Sub dgRecords_GridDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgRecords.GridDoubleClick
        OpenVoucher()
    End Sub

    Private Sub dgRecords_GridKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgRecords.GridKeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key as handled and suppressed stops the grid from acting on Enter
            ' itself.
            e.Handled = True
            e.SuppressKeyPress = True
            OpenVoucher()
        End If
    End Sub

    Private Sub dgRecords_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgRecords.Load

    End Sub

    Public Sub ShowReport(ByVal Parn As Form)

        ' The columns are created before the first query fills the grid.
        dgVoucherRegisterColumns.CreateColumns(dgRecords)
        Rpt.ReportTitle = "Voucher Register"
        ' Both ends of the range default to the company's current date until Config changes them.
        Rpt.StartDate = MyCompany.Company.CurrentDate
        Rpt.EndDate = MyCompany.Company.CurrentDate
        Rpt.ReportPeriod = MyCompany.SysConfig(SysConfigEnum.DefReportPeriod).IntVal
        Rpt.VcType = 0
        Config()
        If DialogResult = Windows.Forms.DialogResult.OK Then
            MdiParent = Parn
            Me.Show()
            Me.WindowState = FormWindowState.Maximized
        Else
            ' If the first dialog is cancelled, the form is disposed without being shown, and
            ' focus returns to the parent.
            Dispose()
            Parn.Focus()
        End If

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
