''' <summary>
''' Lists workers in a grid and lets the user filter them by one column picked in a combo box, then
''' open a worker editor to add or edit a record. The grid, the filter and the key navigation all go
''' through one BindingSource, so moving or filtering it changes what the grid shows and which row
''' is current. The search box also drives navigation: arrow, Home and End keys move the current
''' row, and Enter opens the selected row, as do the Edit button and a double-click. The list is
''' reloaded only when the editor returns OK.
''' </summary>
Public Class frmViewWorkers
    Public Event BsItemCHnaged()
    ''' <summary>
    ''' Declared WithEvents so that BS_CurrentChanged can keep the record counter in step with the
    ''' current position.
    ''' </summary>
    Dim WithEvents BS As New BindingSource

    Private Sub LoadData()
        ' Each call rebinds fresh data, so the column names set up below must exist in the
        ' returned data or the column lookups fail.
        BS.DataSource = MyCompany.Database.WrokersSelect
        dgRecords.DataSource = BS
        dgRecords.Columns("PkID").Visible = False
        dgRecords.Columns("catid").Visible = False
        dgRecords.Columns("title").HeaderText = "Customer Name"
        dgRecords.Columns("WrkCat").HeaderText = "Worker Category"
        dgRecords.Columns("email").HeaderText = "Email"
        dgRecords.Columns("mobile").HeaderText = "Mobile"
        dgRecords.Columns("code").HeaderText = "Account Code"
        ' Focus goes back to the search box so its key handling can move through rows at once.
        txtSearch.Focus()
    End Sub

    Private Sub cmdAddWorker_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmViewWorkers_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmViewWorkers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The search starts on the first item, which filters the title column.
        cmbSearchIn.SelectedIndex = 0
        LoadData()
    End Sub

    Private Sub dgRecords_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        If frmWorker.AddNew = DialogResult.OK Then LoadData()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' These keys move the shared BindingSource, which moves the grid's current row;
    ''' SuppressKeyPress keeps them from also moving the caret in the text box.
    ''' </summary>
    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        Select Case e.KeyCode
            Case Keys.Home
                BS.MoveFirst()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.End
                BS.MoveLast()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.Up
                BS.MovePrevious()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.Down
                BS.MoveNext()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.Enter
                e.Handled = True
                e.SuppressKeyPress = True
                Me.SelectMaster()
        End Select
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Keys.Enter has the value 13, the carriage return code, so this also marks Enter as
        ' handled at the KeyPress stage.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' The cases follow the item order in cmbSearchIn: Title, mobile, Category, Code, Email.
        ' Reordering the items changes which column is filtered.
        Select Case cmbSearchIn.SelectedIndex

            Case 0
                ' Wildcards on both sides match anywhere in the field: typing ab gives title like
                ' '%ab%'.
                BS.Filter = "title like '%" & Me.txtSearch.EscapeSring & "%'"

            Case 1
                BS.Filter = "mobile like '%" & Me.txtSearch.EscapeSring & "%'"
            Case 2
                BS.Filter = "WrkCat like '%" & Me.txtSearch.EscapeSring & "%'"

            Case 3
                BS.Filter = "code like '%" & Me.txtSearch.EscapeSring & "%'"
            Case 4
                BS.Filter = "email like '%" & Me.txtSearch.EscapeSring & "%'"

        End Select
    End Sub

    Private Sub cmbSearchIn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSearchIn.SelectedIndexChanged
        ' Clearing the text raises TextChanged, which sets a '%%' filter on the newly chosen
        ' column.
        BS.RemoveFilter()
        txtSearch.Text = ""
    End Sub

    Private Sub BS_CurrentChanged(sender As Object, e As EventArgs) Handles BS.CurrentChanged
        ' The position is zero-based, so the third row shows as Record # 3 of 10.
        lblRecords.Text = "Record # " & (BS.IndexOf(BS.Current) + 1) & " of " & BS.Count
    End Sub


    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        SelectMaster()
    End Sub

    Private Sub SelectMaster()
        ' With no row selected nothing opens.
        If dgRecords.SelectedRows.Count > 0 Then
            ' The hidden key column still carries the value used to open the editor.
            Dim Pkid As Long = dgRecords.SelectedRows(0).Cells("pkid").Value

            If frmWorker.Edit(Pkid) = DialogResult.OK Then LoadData()

        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub dgRecords_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub

    ''' <summary>
    ''' Uses whatever row is already selected, not the row under the mouse.
    ''' </summary>
    Private Sub dgRecords_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgRecords.MouseDoubleClick
        Me.SelectMaster()
    End Sub
End Class
