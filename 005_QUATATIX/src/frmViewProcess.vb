''' <summary>
''' A form that lists process records from MyCompany.Database.ProcessSelect in a grid bound through
''' a single BindingSource. Typing in the search box filters rows by title, and the arrow, Home and
''' End keys move the current record. Enter or the Edit button opens frmProcess for the selected
''' row, and Add opens it for a new one. LoadData rebinds the grid and runs again only when either
''' dialog returns OK. The record label is refreshed from the BindingSource's CurrentChanged event.
''' </summary>
Public Class frmViewProcess
    ''' <summary>
    ''' The grid, the title filter, key navigation and the record label all share this source, and
    ''' WithEvents lets BS_CurrentChanged handle its events.
    ''' </summary>
    Private WithEvents BS As New BindingSource
    Private Sub LoadData()
        BS.DataSource = MyCompany.Database.ProcessSelect
        dgRecords.DataSource = BS
        ' Columns are looked up by name, so these names must match the fields ProcessSelect
        ' returns.
        dgRecords.Columns("PkID").Visible = False
        dgRecords.Columns("durationDays").Visible = False

        dgRecords.Columns("title").HeaderText = "Process Name"
        dgRecords.Columns("rate").HeaderText = "Default Rate"
        dgRecords.Columns("remark").HeaderText = "Discription"
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dgRecords_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub frmViewProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub dgRecords_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' The list is reloaded only when the dialog returns OK, so a cancelled add leaves the
        ' current view as it is.
        If frmProcess.Add = Windows.Forms.DialogResult.OK Then
            LoadData()
        End If
    End Sub

    Private Sub txtSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dgRecords_CellContentClick_2(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub

    Private Sub BS_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BS.CurrentChanged
        ' The addition is evaluated before the concatenation, so the third of ten rows shows
        ' "Record # 3 of 10".
        lblRecords.Text = "Record # " & BS.IndexOf(BS.Current) + 1 & " of " & BS.Count
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        With BS
            ' Each handled key is suppressed so the caret in the search box stays put while the
            ' current record moves.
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
        End With
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.EscapeSring = "" Then
            BS.RemoveFilter()
            txtSearch.Text = ""
        Else
            ' For example, typing ab gives the filter title like '%ab%', which keeps every title
            ' that contains ab.
            BS.Filter = "title like '%" & txtSearch.EscapeSring & "%'"
        End If
    End Sub
    Private Sub SelectMaster()
        ' Nothing happens when no row is selected, and only the pkid cell of the first selected
        ' row is passed to Edit.
        If dgRecords.SelectedRows.Count > 0 Then
            If frmProcess.Edit(dgRecords.SelectedRows(0).Cells("pkid").Value) = Windows.Forms.DialogResult.OK Then
                LoadData()
            End If
        End If
    End Sub
    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        SelectMaster()
    End Sub
End Class
