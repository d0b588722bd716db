''' <summary>
''' Developer view of the open database: its tables and views from sqlite_master, and a box that
''' runs any SQL through Database.ExecuteSql and shows the rows it returns.
''' </summary>
Public Class frmSchema

    Private Sub frmSchema_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadTables()
    End Sub

    Private Sub LoadTables()
        Try
            lstTables.DisplayMember = "name"
            lstTables.ValueMember = "name"
            lstTables.DataSource = MyCompany.Database.ExecuteSql("Select name, type, sql from sqlite_master where type in ('table','view') order by type, name")
        Catch ex As Exception
            manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the text as one statement. A statement that returns no rows shows an empty grid.
    ''' </summary>
    Private Sub RunSql()
        If txtSql.Text.Trim = "" Then Beep() : Exit Sub
        Try
            Dim dt As DataTable = MyCompany.Database.ExecuteSql(txtSql.Text)
            dgRecords.DataSource = dt
            lblStatus.Text = String.Format("{0} row(s)", dt.Rows.Count)
        Catch ex As Exception
            lblStatus.Text = ""
            manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
    End Sub

    Private Sub lstTables_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTables.SelectedIndexChanged
        Dim r = TryCast(lstTables.SelectedItem, DataRowView)
        If IsNothing(r) OrElse IsDBNull(r("sql")) Then txtDefinition.Text = "" : Exit Sub
        txtDefinition.Text = r("sql")
    End Sub

    Private Sub lstTables_DoubleClick(sender As Object, e As EventArgs) Handles lstTables.DoubleClick
        Dim r = TryCast(lstTables.SelectedItem, DataRowView)
        If IsNothing(r) Then Exit Sub
        ' Names are quoted, with any quote inside doubled, so every table name works.
        txtSql.Text = "Select * from """ & CStr(r("name")).Replace("""", """""") & """"
        RunSql()
    End Sub

    Private Sub cmdRun_Click(sender As Object, e As EventArgs) Handles cmdRun.Click
        RunSql()
    End Sub

    Private Sub txtSql_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSql.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            RunSql()
        End If
    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        LoadTables()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub frmSchema_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
End Class
