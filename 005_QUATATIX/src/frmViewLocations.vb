''' <summary>
''' Shows the locations returned by the database in a grid. The grid and the search box share one
''' BindingSource. Typing in the search box filters the rows by title, and its navigation keys move
''' the current row. Adding a location, or editing the selected one, opens the location form and
''' then reloads the whole list.
''' </summary>
Public Class frmViewLocations


    Dim BS As New BindingSource
    Private Sub LoadData()
        BS.DataSource = MyCompany.Database.LocationsSelectAll
        dgRecords.DataSource = bs

        ' The query's columns must be named "id" and "title"; if either name is missing, the
        ' lookup returns Nothing and this line throws.
        dgRecords.Columns("id").Visible = False
        dgRecords.Columns("title").HeaderText = "Location"

    End Sub

    Private Sub frmViewLocations_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadData()
        dgRecords.Focus()
    End Sub

    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        If frmLocation.Add = Windows.Forms.DialogResult.OK Then
            LoadData()
        End If
    End Sub

    Private Sub dgRecords_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub
    Private Sub SelectMaster()
        If dgRecords.SelectedRows.Count > 0 Then
            ' Only the first selected row is edited, and the list is reloaded whatever the edit
            ' form returns, unlike New, which reloads only on OK.
            frmLocation.Edit(dgRecords.SelectedRows(0).Cells("id").Value)
            LoadData()
        End If
    End Sub
    Private Sub cmdEdit_Click(sender As System.Object, e As System.EventArgs) Handles cmdEdit.Click
        SelectMaster()
    End Sub

    Private Sub dgRecords_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgRecords.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectMaster()
        End If
    End Sub

    Private Sub dgRecords_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgRecords.MouseDoubleClick
        SelectMaster()
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtSearch_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Moving the BindingSource position moves the grid's current row. These keys are
        ' suppressed so they don't also move the text box caret.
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

                SelectMaster()
        End Select
    End Sub

    Private Sub txtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
        ' An empty search removes the filter. Any other text keeps rows whose title contains it
        ' anywhere, so "ware" matches "Warehouse 2".
        If txtSearch.EscapeSring = "" Then
            BS.RemoveFilter()
            txtSearch.Text = ""
        Else
            BS.Filter = "title like '%" & txtSearch.EscapeSring & "%'"
        End If
    End Sub
End Class
