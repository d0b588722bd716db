' Lists the invoices in a chosen date range as a sales register grid with a grand total, opens
' invoices from it, and prints the list through a Stimulsoft report template. ShowReport sets
' default dates and period on the shared report object, then runs the configuration dialog; the
' form is shown as an MDI child only when that dialog returns OK. ExecuteSQL refills Rpt.Table,
' which the grid, period label, summary cell and printed report all read. Invoice forms opened
' from here register with pLinker, and their UpdateParentDG notifications rerun the query so the
' list stays current.
Imports QUATATIX.bradeRix.Common
Imports QUATATIX.bradeRix.Word

Public Class frmSalesRegister
    ''' <summary>
    ''' Shared between the config dialog, the query and printing; it holds the dates, period and
    ''' result table.
    ''' </summary>
    Dim Rpt As New gbReport(MyCompany)

    Private WithEvents pLinker As New gbLinker(Me)
    Private Sub Config()
        ' The result is kept in the form's own DialogResult so ShowReport can test it after Config
        ' returns; on Cancel the query is not rerun and the grid keeps its current rows.
        DialogResult = frmConfigSalesRegister.ShowConfig(Rpt)
        If DialogResult = Windows.Forms.DialogResult.OK Then
            ExecuteSQL()
        End If
    End Sub

    Public Sub ShowReport(ByVal Parn As Form)
        With dgRecords
            dgvSalesRegisterColumns.CreateColumns(dgRecords)
        End With
        Rpt.ReportTitle = "Sales Register"
        ' Both dates start at the company's current date, so the dialog opens on a one-day range.
        Rpt.StartDate = MyCompany.Company.CurrentDate
        Rpt.EndDate = MyCompany.Company.CurrentDate
        Rpt.ReportPeriod = MyCompany.SysConfig(gbData.Common.Common.SysConfigEnum.Company_Current_Report_Period).IntVal
        Config()

        If DialogResult = Windows.Forms.DialogResult.OK Then
            MdiParent = Parn
            Show()
            WindowState = Windows.Forms.FormWindowState.Maximized
        Else
            ' When the dialog is cancelled the form is never shown; it is disposed and focus goes
            ' back to the parent.
            Dispose()
            Parn.Focus()
        End If
    End Sub

    Private Sub txtReportPeriod_BindingContextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtReportPeriod_ChangeUICues(sender As Object, e As UICuesEventArgs)

    End Sub

    Private Sub txtReportPeriod_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub ExecuteSQL()
        ' DoubleBuffered is not public on the grid, so it is set through reflection; this repeats
        ' on every query.
        Dim ctrl As System.Reflection.PropertyInfo = dgRecords.Grid.GetType().GetProperty("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
        ctrl.SetValue(dgRecords.Grid, True, Nothing)

        Rpt.Table = MyCompany.Database.InvoicesSelectRptSalesRegister(Rpt.StartDate, Rpt.EndDate, MyCompany.Company)
        dgRecords.DataSource = Rpt.Table
        lblPeriod.Text = ReportTitle(Rpt, False)
        ' Compute on an empty table gives DBNull, so the sum is computed only when rows exist.
        ' Summary column 8 must stay in step with the column layout.
        If Rpt.Table.Rows.Count > 0 Then
            dgRecords.SummaryCell(0, 8).TextAlign = ContentAlignment.MiddleRight
            dgRecords.SummaryCellSetValue(0, 8, Rpt.Table.Compute("Sum(gtotal)", ""))
        Else
            dgRecords.SummaryCellSetValue(0, 8, 0)
        End If
        dgRecords.Focus()
    End Sub

    Private Sub dgRecords_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgRecords.CellFormatting
        Select Case e.ColumnIndex
            Case dgRecords.Grid.Columns("JobStatus").Index
                ' Only the JobStatus column is reformatted, through the "IS" format of
                ' gbColumnFormatter.
                e.Value = String.Format(String.Format(New gbColumnFormatter, "{0:IS}", e.Value))
        End Select
    End Sub

    Private Sub dgRecords_FontChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgRecords_GridDoubleClick(sender As Object, e As MouseEventArgs) Handles dgRecords.GridDoubleClick
        SelectMaster()
    End Sub

    Private Sub dgRecords_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub SelectMaster()
        If dgRecords.Grid.SelectedRows.Count > 0 Then
            ' Only the first selected row is opened; its PKID comes from the bound DataRowView.
            Dim R As DataRowView = dgRecords.Grid.SelectedRows.Item(0).DataBoundItem

            Dim frm As New frmInvoice
            Dim linker As ChildLinker = pLinker.AddChild(frm)
            ' ContentID is set before Edit so the invoice form knows which record to load.
            linker.ContentID = R("PKID")
            frm.Edit(linker, False)
        End If
    End Sub

    Private Sub dgRecords_MouseDoubleClick(sender As Object, e As MouseEventArgs)

    End Sub
    Private Sub dgRecords_SummaryCellClick(sender As Object, e As SummaryRowEventArgs) Handles dgRecords.SummaryCellClick

        ' Only summary column 1 reacts; clicking it opens a new, empty invoice through the linker.
        Select Case e.ColumnIndex
            Case 1
                Dim frm As New frmInvoice
                Dim linker As ChildLinker = pLinker.AddChild(frm)
                frm.Add(linker)

        End Select
    End Sub

    Private Sub frmSalesRegister_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Private Sub cmdConfig_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub dgRecords_Load_1(sender As Object, e As EventArgs) Handles dgRecords.Load

    End Sub

    Private Sub pLinker_ChildNotifying(e As gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        Select Case e.TaskPerform
            ' Other linker tasks are ignored.
            Case gbLinker.gbTask.UpdateParentDG
                ExecuteSQL()
        End Select
    End Sub

#Region "Buttons"

    Private Sub cmdGenerate_Click(sender As Object, e As EventArgs) Handles cmdGenerate.Click
        Config()
    End Sub

    Private Sub GbButton2_Click(sender As Object, e As EventArgs) Handles GbButton2.Click
        ' The form shows only after a query, so Rpt.Table holds the listed invoices.
        Dim StiRpt As New Stimulsoft.Report.StiReport
        StiRpt.Load("Default\Reports\SLR001.mrt")
        StiRpt.Compile()
        ' The period text is set on the report after it is compiled.
        StiRpt("period") = ReportTitle(Rpt, False)
        Dim DS As New DataSet
        Dim ListOfCom As New List(Of company)
        ListOfCom.Add(MyCompany.Company)
        DS.Tables.Add(ConvertToDataTable(ListOfCom))
        ' Table names must match the data sources the template expects.
        DS.Tables(0).TableName = "company"
        ' A copy is added because a DataTable can belong to only one DataSet.
        DS.Tables.Add(Rpt.Table.Copy)
        DS.Tables(1).TableName = "Invoices"
        StiRpt.RegData(DS)
        StiRpt.Show(frmMain)
    End Sub

#End Region
End Class
