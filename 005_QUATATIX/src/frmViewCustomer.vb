' Lists customers in a grid and lets the user filter, browse and open them for editing from a
' single search box. LoadData binds the customer rows to the BindingSource BS, and the grid shows
' BS, so filtering and moving through BS also drive the grid. Child customer forms are opened
' through pLinker, and their notifications come back through ChildNotifying to reopen, reload or
' release them. Closing is held back while pLinker still has children that do not close.
Imports gbControls
Imports gbDatabase

Public Class frmViewCustomer
    Inherits System.Windows.Forms.Form
    Private WithEvents BS As New BindingSource
    Private WithEvents pLinker As New gbLinker(Me)

    ''' <summary>
    ''' Replaces the whole data source. The column names used below must exist in the returned rows,
    ''' and PkID stays in the grid, though hidden, because SelectMaster reads it.
    ''' </summary>
    Public Sub LoadData()
        BS.DataSource = MyCompany.Database.CustomerSelect()
        dgRecords.DataSource = Me.BS
        Me.dgRecords.Columns("PkID").Visible = False
        Me.dgRecords.Columns("title").HeaderText = "Customer Name"
        Me.dgRecords.Columns("email").HeaderText = "Email"
        Me.dgRecords.Columns("mobile").HeaderText = "Mobile"
        Me.dgRecords.Columns("code").HeaderText = "Account Code"
        Me.dgRecords.Columns("Company").HeaderText = "Company"
        txtSearch.Focus()
    End Sub

    Private Sub frmViewCustomer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtSearch.Focus()
    End Sub


    Private Sub frmViewCustomer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With children open, the close is cancelled whenever CloseAllChilds returns True. The
        ' form is disposed only when no children remain.
        If pLinker.ChildLinkers.Count > 0 Then
            e.Cancel = pLinker.CloseAllChilds()
        Else
            Me.Dispose()
        End If
    End Sub

    Private Sub frmViewCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub


    Private Sub frmViewCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The search column is chosen before the data loads. Index 0 filters on title.
        cmbSearchIn.SelectedIndex = 0
        LoadData()

    End Sub

    Private Sub dgRecords_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub txtSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.Click

    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' The grid follows BS, so these keys move the grid's current row while focus stays in the
        ' search box. SuppressKeyPress keeps the caret and the text unchanged.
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

    ''' <summary>
    ''' Runs only when at least one row is selected, and opens the first selected row. Its hidden
    ''' PkID becomes the child linker's ContentID before Edit is called.
    ''' </summary>
    Private Sub SelectMaster()
        If dgRecords.SelectedRows.Count > 0 Then
            Dim frm As New frmCustomer
            Dim tLinker = pLinker.AddChild(frm)
            tLinker.ContentID = CLng(dgRecords.SelectedRows(0).Cells("PkID").Value)
            frm.Edit(tLinker)
        End If
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Swallows the Enter character, which KeyDown has already turned into opening the selected
        ' record.
        If Asc(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    Private Sub txtSearch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSearch.MouseDown
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' An empty search removes the filter and clears the box, so every customer shows again.
        If txtSearch.EscapeSring = "" Then
            BS.RemoveFilter()
            txtSearch.Text = ""
            Exit Sub
        End If

        ' Each combo index picks one column for a substring match. For example, index 1 with "98"
        ' gives "mobile like '%98%'". An index outside 0 to 4 leaves the current filter as it is.
        Select Case cmbSearchIn.SelectedIndex
            Case 0
                BS.Filter = "title like '%" & txtSearch.EscapeSring & "%'"
            Case 1
                BS.Filter = "mobile like '%" & txtSearch.EscapeSring & "%'"
            Case 2
                BS.Filter = "company like '%" & txtSearch.EscapeSring & "%'"
            Case 3
                BS.Filter = "code like '%" & txtSearch.EscapeSring & "%'"
            Case 4
                BS.Filter = "email like '%" & txtSearch.EscapeSring & "%'"

        End Select

        Exit Sub
    End Sub

    Private Sub dgRecords_MouseDecimalClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        SelectMaster()
    End Sub


    Private Sub cmbSearchIn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSearchIn.SelectedIndexChanged
        ' A new search column starts from the full list with an empty search box.
        BS.RemoveFilter()
        txtSearch.Text = ""
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim frm As New frmCustomer
        Dim tLinker = pLinker.AddChild(frm)
        frm.Add(tLinker)

    End Sub


    Private Sub GbButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        SelectMaster()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub dgRecords_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub

    Private Sub BS_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BS.CurrentChanged
        ' Addition binds tighter than &, so the position is shown one-based. For example, index 0
        ' of 12 rows shows "Record # 1 of 12".
        lblRecords.Text = "Record # " & BS.IndexOf(BS.Current) + 1 & " of " & BS.Count
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub pLinker_ChildNotifying(ByVal e As QUATATIX.gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        Dim frm As frmCustomer
        Dim tLinker As ChildLinker
        ' When a new record is cancelled, a fresh blank add form opens. When a child saves, the
        ' list is reloaded. When a child is released, it is removed from pLinker, so it no longer
        ' blocks closing.
        Select Case e.TaskPerform
            Case gbLinker.gbTask.cCancelledNew
                frm = New frmCustomer
                tLinker = pLinker.AddChild(frm)
                frm.Add(tLinker)
            Case gbLinker.gbTask.cSaved
                LoadData()

            Case gbLinker.gbTask.cReleased
                pLinker.RemoveChild(e.Child)
        End Select


    End Sub
End Class
