' Shows the records returned by MyCompany.Database.msrfrmsSelect in a grid through one shared
' BindingSource, which LoadData refills on load and after every successful add or edit. Typing in
' txtSearch filters that source by title, while arrow, Home and End keys in the box move the
' current record. Enter, a double-click or the edit button open the selected row through
' frmMsrForm.Edit, and the add button uses frmMsrForm.AddNew.
Imports System.Windows.Forms

Public Class frmViewMsrForms
    Private WithEvents BS As New BindingSource

    Private Sub LoadData()
        BS.DataSource = MyCompany.Database.msrfrmsSelect()
        dgRecords.DataSource = BS

        ' Columns are looked up by name, so the returned data must expose id, title and remark
        ' fields.
        dgRecords.Columns("id").Visible = False
        dgRecords.Columns("title").HeaderText = "Form Name"
        dgRecords.Columns("remark").HeaderText = "Discription"
    End Sub


    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub dgRecords_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub frmViewMsrForms_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub frmViewMsrForms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadData()
    End Sub


    Private Sub txtSearch_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub txtSearch_KeyDown1(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Handled and SuppressKeyPress keep these keys out of the text box, so the caret stays put
        ' while the binding source moves the grid's current row.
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

    Private Sub txtSearch_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text = "" Then
            BS.RemoveFilter()
        Else
            ' Typing ab gives the filter title like '%ab%', which keeps every title containing ab;
            ' an empty box removes the filter and shows all rows.
            BS.Filter = " title like '%" & txtSearch.EscapeSring & "%'"
        End If
    End Sub

    Private Sub dgRecords_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgRecords.MouseDoubleClick
        SelectMaster()
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)

    End Sub

    Private Sub SelectMaster()
        ' With no row selected, nothing opens.
        If dgRecords.SelectedRows.Count > 0 Then
            Dim id As Long = CLng(dgRecords.SelectedRows.Item(0).Cells("id").Value)
            ' The grid is reloaded only when the dialog returns OK.
            If frmMsrForm.Edit(CInt(id)) = DialogResult.OK Then LoadData()
        End If
    End Sub

    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If frmMsrForm.AddNew() = DialogResult.OK Then LoadData()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub

    Private Sub BS_CurrentChanged(sender As Object, e As EventArgs) Handles BS.CurrentChanged
        ' For the third of ten rows this reads Record # 3 of 10; + binds tighter than &, so one is
        ' added before the text is joined.
        lblRecords.Text = "Record # " & BS.IndexOf(BS.Current) + 1 & " of " & BS.Count
    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        SelectMaster()
    End Sub
End Class
