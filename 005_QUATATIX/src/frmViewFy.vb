' Lets the user view financial-year records in a grid, pick one as the active year, or add and
' edit years through frmFY. SelectFy builds the columns, loads every row into the shared
' BindingSource and shows the form modally. The button handlers all read the current row from that
' binding source. A successful select, add or edit sets isDataUpdated, which SelectFy returns once
' the dialog closes so the caller can tell whether anything changed.
Imports gbDatabase.db
Public Class frmViewFy

    ''' <summary>
    ''' Set by the select, add and edit handlers. It stays False if the user only cancels or closes
    ''' the dialog.
    ''' </summary>
    Private isDataUpdated As Boolean = False
    Private bs As New BindingSource

    ''' <summary>
    ''' Returns only after the modal dialog closes, so the result covers every change made while it
    ''' was open.
    ''' </summary>
    Public Function SelectFy() As Boolean
        Call BindControls()
        Me.ShowDialog()
        Return isDataUpdated
    End Function

    Private Sub BindControls()

        Dim col As DataGridViewTextBoxColumn

        dgRecords.Columns.Clear()
        ' Turned off so that only the columns defined below appear, each bound through its
        ' DataPropertyName.
        dgRecords.AutoGenerateColumns = False

        '----------------Book Name---------------------------------
        col = New DataGridViewTextBoxColumn
        col.Name = "BookName"
        col.DataPropertyName = "BookName"
        col.DisplayIndex = 0
        col.HeaderText = "Book Name"
        dgRecords.Columns.Add(col)
        col.Dispose()


        '----------------Fy Start Date---------------------------------
        col = New DataGridViewTextBoxColumn
        col.Name = "FyStartDate"
        col.DataPropertyName = "FyStartDate"
        col.DisplayIndex = 1
        col.HeaderText = "FY Start Date"
        dgRecords.Columns.Add(col)
        col.Dispose()

        '----------------Fy End Date---------------------------------

        col = New DataGridViewTextBoxColumn
        col.Name = "FyEndDate"
        col.DataPropertyName = "FyEndDate"
        col.DisplayIndex = 2
        col.HeaderText = "FY End Date"
        dgRecords.Columns.Add(col)
        col.Dispose()

        '----------------Active Details ---------------------------------
        Dim isel As New DataGridViewImageColumn
        isel.Name = "ColStatus"
        isel.HeaderText = "Status"
        isel.DisplayIndex = 3
        dgRecords.Columns.Add(isel)

        ' The hidden id and status columns hold values that the formatter reads by cell name.
        col = New DataGridViewTextBoxColumn
        col.Name = "id"
        col.DataPropertyName = "id"
        col.Visible = False
        col.DisplayIndex = 4
        dgRecords.Columns.Add(col)
        col.Dispose()

        col = New DataGridViewTextBoxColumn
        col.Name = "status"
        col.DataPropertyName = "status"
        col.DisplayIndex = 5
        col.Visible = False
        dgRecords.Columns.Add(col)
        col.Dispose()


        bs.DataSource = MyCompany.Database.FySelectAll()
        dgRecords.DataSource = bs
        ' Moves the cursor to the row whose id matches the active year, so that row starts
        ' selected.
        bs.Position = bs.Find("id", MyCompany.ActiveFY.id)
    End Sub


    Private Sub frmViewFy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Dispose()
    End Sub

    Private Sub frmViewFy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        If Not IsNothing(bs.Current) Then
            ' The id is set first because ActiveFY.Load loads the year for that id. The stored
            ' update then uses the freshly loaded start date.
            MyCompany.ActiveFY.id = bs.Current("ID")
            MyCompany.Company.CurrentDate = bs.Current("FyStartDate")
            MyCompany.ActiveFY.Load(MyCompany.Database)
            MyCompany.Database.ActiveFyIdAndCurrentDateUpdate(MyCompany.ActiveFY.id, MyCompany.ActiveFY.FyStartDate)
            isDataUpdated = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If frmFY.Add(False) Then
            bs.DataSource = MyCompany.Database.FySelectAll()
            isDataUpdated = True
        End If
    End Sub 
   

    Private Sub dgRecords_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub

    Private Sub dgRecords_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgRecords.CellFormatting
        Select Case e.ColumnIndex
            Case dgRecords.Columns("ColStatus").Index
                ' A status of 1 shows image 0 of IList, and any other value shows image 1.
                If dgRecords.Rows(e.RowIndex).Cells("status").Value = 1 Then
                    e.Value = IList.Images(0)
                Else
                    e.Value = IList.Images(1)
                End If
        End Select
    End Sub

    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles GbButton1.Click
        If Not IsNothing(bs.Current) Then
            ' Reloads the grid only when frmFY.Edit reports that the current row's year was
            ' changed.
            If frmFY.Edit(bs.Current("ID")) Then
                bs.DataSource = MyCompany.Database.FySelectAll()
                isDataUpdated = True
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
