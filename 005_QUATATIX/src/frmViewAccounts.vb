''' <summary>
''' Lists every account in a grid bound through a BindingSource, narrows the list by search text and
''' account type, and opens account forms to add or edit records. Both filters go into one BS.Filter
''' expression: the title part is rebuilt from the search box each time, while the type part is kept
''' in AccTypeFilter so it survives typing. Each account form opened here is registered with pLinker
''' as a child. Its notifications open another new-account form, reload the grid or unregister the
''' child. While children are registered, the result of CloseAllChilds decides whether closing is
''' cancelled.
''' </summary>
Public Class frmViewAccounts
    Private WithEvents BS As New BindingSource
    ''' <summary>
    ''' Holds the clause appended after the title condition, such as "and acctype =3"; empty means
    ''' no type filter.
    ''' </summary>
    Dim AccTypeFilter As String = ""
    Private WithEvents pLinker As New gbLinker(Me)

    Sub New()
        InitializeComponent()
    End Sub

    Sub LoadData()
        BS.DataSource = MyCompany.Database.AccountSelectAll(False)
        dgRecords.DataSource = BS
        ' These column names must match what AccountSelectAll returns, or the lookup yields
        ' Nothing and the property access throws.
        dgRecords.Columns("PkID").Visible = False
        dgRecords.Columns("acctype").Visible = False
        dgRecords.Columns("GroupNature").Visible = False


        dgRecords.Columns("title").HeaderText = "Account Name"
        dgRecords.Columns("AccTypeName").HeaderText = "Account Type"
        txtSearch.Focus()

    End Sub

    Private Sub frmViewAccounts_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Without children the form disposes itself on close; with children, the CloseAllChilds
        ' result sets e.Cancel.
        If pLinker.ChildLinkers.Count > 0 Then
            e.Cancel = pLinker.CloseAllChilds
        Else
            Me.Dispose()

        End If

    End Sub

    Private Sub frmViewAccounts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = MyCompany.Database.acctypesSelect
        Dim rowA As DataRow = dt.NewRow
        ' Sentinel row: id 0 is what the apply button reads as clearing the type filter.
        rowA("id") = 0
        rowA("title") = "-- No Filter --"
        dt.Rows.Add(rowA)
        rowA = Nothing
        txtAcctype.DisplayMember = "Title"
        txtAcctype.ValueMember = "id"
        txtAcctype.DataSource = dt.DefaultView
        dt.DefaultView.Sort = "title asc"
        dt.Dispose()
        LoadData()
    End Sub

    Private Sub txtSearch_Click(sender As Object, e As EventArgs)
    End Sub



    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Navigation keys move the grid's current record while focus stays in the search box;
        ' suppressing the key press keeps the caret and text unchanged.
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
                EditAccount()

        End Select
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Swallows the carriage return (13) so Enter, already used for editing in KeyDown, adds
        ' nothing to the text.
        If Asc(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Example: text "ab" with type 3 applied gives "title like '%ab%' and acctype =3".
        BS.Filter = "title like '%" & txtSearch.EscapeSring & "%' " & AccTypeFilter
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim childLink As ChildLinker
        Dim newAccount As New frmAccount
        childLink = pLinker.AddChild(newAccount)
        newAccount.Add(childLink)
    End Sub

    Private Sub cmdApplyAccTypeFilter_Click_1(sender As Object, e As EventArgs) Handles cmdApplyAccTypeFilter.Click

        ' Any value not above 0, including the "-- No Filter --" row, clears the type clause but
        ' keeps the title condition.
        If txtAcctype.SelectedValue > 0 Then
            AccTypeFilter = "and acctype =" & txtAcctype.SelectedValue
            BS.Filter = "title like '%" & txtSearch.EscapeSring & "%' " & AccTypeFilter
        Else
            AccTypeFilter = ""
            BS.Filter = "title like '%" & txtSearch.EscapeSring & "%' " & AccTypeFilter
        End If

    End Sub

    Private Sub dgRecords_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub

    Private Sub txtAcctype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAcctype.SelectedIndexChanged


    End Sub

    Private Sub txtAcctype_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtAcctype.SelectedValueChanged

    End Sub

    Private Sub BS_CurrentChanged(sender As Object, e As EventArgs) Handles BS.CurrentChanged
        ' IndexOf is zero-based, so 1 is added; the first of 20 rows shows "Record # 1 of 20".
        lblRecords.Text = "Record # " & BS.IndexOf(BS.Current) + 1 & " of " & BS.Count
    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        EditAccount()
    End Sub

    Private Sub EditAccount()
        If Not IsNothing(BS.Current) Then

            Dim childLink As ChildLinker
            childLink = pLinker.AddChild(frmAccount)
            ' The primary key of the selected row is placed on the link before Edit is called.
            childLink.ContentID = CLng(DirectCast(BS.Current, DataRowView).Item("PKID"))
            frmAccount.Edit(childLink)

        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub pLinker_ChildNotifying(e As gbLinkerUpdateEvent) Handles pLinker.ChildNotifying
        ' Child account forms report through this event; an Update reloads the whole list so saved
        ' changes appear in the grid.
        Select Case e.TaskPerform
            Case gbLinker.gbTask.AddNew
                Dim childLink As ChildLinker
                Dim newAccount As New frmAccount
                childLink = pLinker.AddChild(newAccount)
                newAccount.Add(childLink)
            Case gbLinker.gbTask.Update
                LoadData()
            Case gbLinker.gbTask.RemoveChild
                pLinker.RemoveChild(e.Child)
        End Select


    End Sub

End Class
