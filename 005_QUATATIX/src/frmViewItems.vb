''' <summary>
''' Shows a list of items from the database in a grid and lets the user search, browse and open
''' items in frmItem windows. Bs sits between the query result and the grid, so filtering,
''' navigation and the record counter all act on Bs. The gbLinker instance tracks every frmItem
''' opened from here. Child forms report back through ChildNotifying, which can open another new
''' item, reload the list or stop tracking a closed child.
''' </summary>
Public Class frmViewItems
    Private WithEvents Bs As New BindingSource
    Private WithEvents pLinker As New gbLinker(Me)
    Private Sub LoadData()
        ' Rebinding replaces the whole list, so it runs on load and again whenever a child reports
        ' a database update.
        Bs.DataSource = MyCompany.Database.ItemsSelect()
        dgRecords.DataSource = Bs
        ' PkID is hidden but still read by SelectMaster to tell the child which record to edit.
        dgRecords.Columns("PkID").Visible = False
        dgRecords.Columns("title").HeaderText = "Item"
    End Sub
    Private Sub frmViewItems_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If pLinker.ChildLinkers.Count > 0 Then
            ' With children still open, whether the close is cancelled depends on the value
            ' CloseAllChilds returns.
            e.Cancel = pLinker.CloseAllChilds
        Else
            Me.Dispose()
        End If
    End Sub
    Private Sub frmViewItems_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
    Private Sub dgRecords_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub
    Private Sub SelectMaster()
        ' Only the first selected row is used, and nothing opens when no row is selected.
        If dgRecords.SelectedRows.Count > 0 Then
            Dim child As ChildLinker
            Dim o As New frmItem
            child = pLinker.AddChild(o)
            ' ContentID is set before Edit so the child form knows which record to load.
            child.ContentID = dgRecords.SelectedRows(0).Cells("PkID").Value
            o.Edit(child)
            o.Activate()
        End If
    End Sub
    Private Sub dgRecords_MouseDecimalClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles dgRecords.MouseDoubleClick
        SelectMaster()
    End Sub
    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        Dim child As ChildLinker
        Dim o As New frmItem
        child = pLinker.AddChild(o)
        o.Add(child)
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cmdEdit_Click(sender As System.Object, e As System.EventArgs) Handles cmdEdit.Click
        SelectMaster()
    End Sub
    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmbSearchIn_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub txtSearch_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub Bs_CurrentChanged(sender As Object, e As System.EventArgs) Handles Bs.CurrentChanged
        ' IndexOf is zero-based, so the third of ten rows shows "Record # 3 of 10".
        lblRecords.Text = "Record # " & Bs.IndexOf(Bs.Current) + 1 & " of " & Bs.Count
    End Sub
    Private Sub txtSearch_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' These keys move through the grid while focus stays in the search box, and
        ' SuppressKeyPress keeps them from also acting on the text box.
        Select Case e.KeyCode
            Case Keys.Home
                Bs.MoveFirst()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.End
                Bs.MoveLast()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.Up
                Bs.MovePrevious()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.Down
                Bs.MoveNext()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.Enter
                e.Handled = True
                e.SuppressKeyPress = True
                SelectMaster()
        End Select
    End Sub
    Private Sub txtSearch_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Code 13 is the carriage return sent by Enter, which the KeyDown handler has already
        ' turned into opening the selected item.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.EscapeSring = "" Then
            Bs.RemoveFilter()
            txtSearch.Text = ""
        Else
            ' This matches the text anywhere in the title, so "bolt" becomes title like '%bolt%'.
            Bs.Filter = "title like '%" & txtSearch.EscapeSring & "%'"
        End If
    End Sub
    Private Sub pLinker_ChildNotifying(ByVal e As gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        Select Case e.TaskPerform
            Case gbLinker.gbTask.CREATENEW
                Dim child As ChildLinker
                Dim o As New frmItem
                child = pLinker.AddChild(o)
                o.Add(child)
            Case gbLinker.gbTask.DATABASEUPDATE
                LoadData()
            Case gbLinker.gbTask.CLOSECHILD
                pLinker.RemoveChild(e.Child)
        End Select
    End Sub
End Class
