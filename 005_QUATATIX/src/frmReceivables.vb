Imports QUATATIX.bradeRix.Core
Imports QUATATIX.bradeRix.Common.Common
Imports Stimulsoft.Report

Public Class frmReceivables
    Private Rpt As New gbReport(MyCompany)

    Private WithEvents BS As New BindingSource
    Private WithEvents pLinker As New gbLinker(Me)


#Region "Initializations"

    Public Sub ShowReport()
        ' EndDate must be set before the settings dialog, which starts from it, and before
        ' ExecuteReport, which uses it for both the query and the period label.
        Rpt.EndDate = MyCompany.Company.CurrentDate
        If frmConfigReceivables.ConfigReport(Rpt) <> DialogResult.OK Then
            Dispose()
            Exit Sub
        End If

        Me.MdiParent = frmMain
        Me.Show()
        ' After Show: Mono's grid makes its columns afresh when the form joins its MDI parent,
        ' dropping the header texts ExecuteReport sets.
        ExecuteReport()
    End Sub

    Public Sub ExecuteReport()
        BS.DataSource = MyCompany.Database.ReceivablesAsOn(SysOpBalDate, Rpt.EndDate)

        lblPeriod.Text = "as on " & Rpt.EndDate.ToString("d")

        dgRecords.DataSource = BS
        ' These column names must match the query result, case included (Mono's Columns() does
        ' not ignore case, and SQLite names account.pkid after the table's PkID). A missing name
        ' makes Columns() return Nothing and this line throw. PkID stays in the data because
        ' OpenAccountBook reads it.
        dgRecords.Columns("PkID").Visible = False
        dgRecords.Columns("code").HeaderText = "Code"
        dgRecords.Columns("Particular").HeaderText = "Account"
        dgRecords.Columns("email").HeaderText = "Email"
        dgRecords.Columns("mobile").HeaderText = "Mobile"

        BS.MoveFirst()
        dgRecords.Focus()
    End Sub

#End Region

    Private Sub cmdQuickFind_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblPeriod_Click(sender As Object, e As EventArgs) Handles lblPeriod.Click

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        Dim current_report As New StiReport
        Dim Dataset As DataSet
        Dim company_list As List(Of company)

        ' Init the report
        current_report.Load("Default\Reports\REV001.mrt")
        current_report.Compile()

        Dataset = New DataSet
        company_list = New List(Of company)

        ' Prepare the datasets
        company_list.Add(MyCompany.Company)
        Dataset.Tables.Add(ConvertToDataTable(company_list))
        ' The report template binds to the tables by the names "Company" and "data".
        Dataset.Tables(0).TableName = "Company"

        Dim dt As DataTable = BS.DataSource
        ' A DataTable can belong to only one DataSet, so a copy is added. This also leaves the
        ' grid's table untouched.
        Dataset.Tables.Add(dt.Copy())
        Dataset.Tables(1).TableName = "data"

        ' Register our data
        current_report.RegData(Dataset)

        ' Show the report
        current_report.Show(frmMain)
    End Sub

    Private Sub cmdGenerate_Click(sender As Object, e As EventArgs)
        ExecuteReport()
    End Sub

    Private Sub dgRecords_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub

    Private Sub dgRecords_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgRecords.CellFormatting
        If dgRecords.Columns(e.ColumnIndex).Name = "Amount" Then
            ' Negative amounts are shown without their sign, so debit and credit balances look
            ' alike here. Only the displayed text changes; the bound row keeps its signed value.
            If e.Value < 0 Then
                e.Value = -(e.Value)
            End If
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            e.Value = String.Format(New gbColumnFormatter, "{0:AMT}", e.Value)
        End If
    End Sub

    Private Sub dgRecords_Enter(sender As Object, e As EventArgs) Handles dgRecords.Enter

    End Sub

    Private Sub dgRecords_KeyDown(sender As Object, e As KeyEventArgs) Handles dgRecords.KeyDown
        ' Open the selected account on Enter
        Select Case e.KeyCode
            Case Keys.Enter
                Call OpenAccountBook()
                ' SuppressKeyPress stops the grid's default Enter behaviour of moving to the next
                ' row.
                e.Handled = True
                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub OpenAccountBook()
        ' Nothing to open when the list is empty.
        If IsNothing(BS.Current) Then Exit Sub

        Dim NewForm As New frmAccountBook
        Dim pChild As ChildLinker = pLinker.AddChild(NewForm)
        NewForm.OpenAccountByID(BS.Current("pkid"), pChild)
    End Sub

    Private Sub dgRecords_SelectionChanged(sender As Object, e As EventArgs) Handles dgRecords.SelectionChanged
    End Sub

    Private Sub pLinker_ChildNotifying(e As gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        Select Case e.TaskPerform
            Case gbLinker.gbTask.UpdateParentDG
                ExecuteReport()
        End Select
    End Sub

    Private Sub frmReceivables_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

End Class
