''' <summary>
''' Lists unit records in a grid, filters them by title as the user types, and opens a unit editor
''' to add or change a record. LoadData binds the rows from MyCompany.Database.UnitsSelect through
''' the BindingSource Bs, which drives the grid, the record counter label and the text filter. The
''' hidden id column carries the key that SelectMaster passes to frmUnit.Edit. After an add or edit
''' returns OK, the data is reloaded. The pLinker object tracks child forms, and closing is routed
''' through it.
''' </summary>
Public Class frmViewunits

    Private WithEvents Bs As New BindingSource
    Private WithEvents pLinker As New gbLinker(Me)

    Private Sub LoadData()

        ' The data is re-queried and rebound on each call, so any active filter on Bs must be set
        ' again by the search box.
        Bs.DataSource = MyCompany.Database.UnitsSelect

        dgRecords.DataSource = Bs

        ' The id column stays in the grid but hidden, because SelectMaster reads the key from it.
        dgRecords.Columns("id").Visible = False

        dgRecords.Columns("title").HeaderText = "Item"

    End Sub

    Private Sub frmViewItems_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If pLinker.ChildLinkers.Count > 0 Then
            ' The close is cancelled when CloseAllChilds returns True. Disposal happens only when
            ' no child forms are registered.
            e.Cancel = pLinker.CloseAllChilds
        Else
            Me.Dispose()
        End If
    End Sub

    Private Sub frmViewItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub dgRecords_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub


    Private Sub SelectMaster()

        If dgRecords.SelectedRows.Count > 0 Then
            If frmUnit.Edit(CInt(dgRecords.SelectedRows(0).Cells("id").Value)) = DialogResult.OK Then
                LoadData()
            End If
        End If

    End Sub

    Private Sub dgRecords_MouseDecimalClick(sender As Object, e As MouseEventArgs) Handles dgRecords.MouseDoubleClick

        SelectMaster()

    End Sub


    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click

        Dim frm As New frmUnit

        If frm.Add = DialogResult.OK Then LoadData()

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click

        SelectMaster()

    End Sub


    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


    Private Sub cmbSearchIn_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtSearch_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Bs_CurrentChanged(sender As Object, e As EventArgs) Handles Bs.CurrentChanged
        ' Converts the zero-based position to one-based, so the third of ten rows shows "Record #
        ' 3 of 10".
        lblRecords.Text = "Record # " & Bs.IndexOf(Bs.Current) + 1 & " of " & Bs.Count

    End Sub


    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                e.Handled = True
                e.SuppressKeyPress = True
                SelectMaster()

            ' Moves the current row while focus stays in the search box. Suppressing the key keeps
            ' the caret in place.
            Case Keys.Up
                Bs.MovePrevious()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.Down
                Bs.MoveNext()
                e.Handled = True
                e.SuppressKeyPress = True

            Case Keys.Home
                Bs.MoveFirst()
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.End
                Bs.MoveLast()
                e.Handled = True
                e.SuppressKeyPress = True


        End Select
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                Handles txtSearch.KeyPress
        ' Enter is 13 both as a Keys value and as a character code. Marking the key handled stops
        ' it reaching the text box.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub


    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged


        If txtSearch.EscapeSring = "" Then
            Bs.RemoveFilter()
            ' Clearing Text raises TextChanged once more. That second pass finds the text already
            ' empty, so it does not repeat.
            txtSearch.Text = ""
        Else

            ' This matches any title that contains the text, so typing kg gives title like '%kg%'.
            Bs.Filter = "title like '%" & txtSearch.EscapeSring & "%'"
        End If

    End Sub

    Private Sub pLinker_ChildNotifying(ByVal e As gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        ' Each task a child sends gets its own response: open a new unit form, reload the grid, or
        ' unregister the child.
        Select Case e.TaskPerform
            Case gbLinker.gbTask.Create : Dim frm As New frmUnit : frm.Add()
            Case gbLinker.gbTask.Update : LoadData()
            Case gbLinker.gbTask.Close : pLinker.RemoveChild(e.Child)
        End Select
    End Sub


End Class
