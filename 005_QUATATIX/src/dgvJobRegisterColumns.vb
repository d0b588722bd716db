Imports System.Windows.Forms

''' <summary>
''' Grids of frmJobReg and the job status tab of frmInvoice. The register rows come from the job
''' queries (VoucherItemAdvanceReport, VoucherItemSelectByInvoiceNumber, VoucherItemSelectByA_AccId),
''' the child rows from VoucherItemProcessChild, and the allotment and collection rows are
''' JobAllotment objects. The forms format the columns named isCompleted, isDelivered and
''' priority, and read every other value from the bound row.
''' </summary>
Public Class dgvJobRegisterColumns

    Private Shared Function Col(ByVal Name As String, ByVal Header As String, Optional ByVal Weight As Single = 100) As DataGridViewTextBoxColumn
        Return New DataGridViewTextBoxColumn With {.Name = Name, .DataPropertyName = Name, .HeaderText = Header, .FillWeight = Weight, .ReadOnly = True}
    End Function

    Private Shared Sub Prepare(ByVal G As DataGridView)
        G.AutoGenerateColumns = False
        G.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
    End Sub

    ''' <summary>
    ''' Short dates and right-aligned numbers for the named columns that the grid has.
    ''' </summary>
    Private Shared Sub SetFormats(ByVal G As DataGridView)
        For Each c As DataGridViewColumn In G.Columns
            Select Case c.Name
                Case "VcDate", "DeliveryDate", "TrialDate", "WorkerDelDate", "AssignDate", "CompletedDate"
                    c.DefaultCellStyle.Format = "d"
                Case "OQnt"
                    c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case "wages"
                    c.DefaultCellStyle.Format = "N2"
                    c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Job register. Rows are picked several at a time and dragged to the allotment grid.
    ''' </summary>
    Public Shared Sub CreateColumns(ByRef DG As gbDataGrid)
        Prepare(DG.Grid)
        DG.Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DG.Grid.MultiSelect = True
        With DG.Grid.Columns
            .Add(Col("VCNumber", "Invoice #", 60))
            .Add(Col("VcDate", "Inv Date", 70))
            .Add(Col("CustomerName", "Customer", 150))
            .Add(Col("ItemName", "Item", 150))
            .Add(Col("OQnt", "Qty", 40))
            .Add(Col("priority", "Priority", 60))
            .Add(Col("DeliveryDate", "Del Date", 70))
            .Add(Col("TrialDate", "Trial Date", 70))
            .Add(Col("CurrentProcess", "Process"))
            .Add(Col("CurrentWorker", "Worker"))
            .Add(Col("WorkerDelDate", "Worker Due", 70))
            .Add(Col("isCompleted", "Status", 70))
            .Add(Col("isDelivered", "Delivered", 60))
        End With
        SetFormats(DG.Grid)
    End Sub

    ''' <summary>
    ''' Job status tab of frmInvoice, bound to VoucherItemStatusByVoucherID.
    ''' </summary>
    Public Shared Sub CreateColumns2(ByRef DG As gbDataGrid)
        Prepare(DG.Grid)
        With DG.Grid.Columns
            .Add(Col("ItemName", "Item", 150))
            .Add(Col("OQnt", "Qty", 40))
            .Add(Col("UnitName", "Unit", 50))
            .Add(Col("CurrentProcess", "Process"))
            .Add(Col("CurrentWorker", "Worker"))
            .Add(Col("WorkerDelDate", "Worker Due", 70))
            .Add(Col("isCompleted", "Status", 70))
            .Add(Col("isDelivered", "Delivered", 60))
        End With
        SetFormats(DG.Grid)
    End Sub

    ''' <summary>
    ''' Steps of the job selected in the register.
    ''' </summary>
    Public Shared Sub CreateColumnsDgChildProcess(ByRef DG As gbDataGrid)
        Prepare(DG.Grid)
        With DG.Grid.Columns
            .Add(Col("ProcessName", "Process"))
            .Add(Col("WorkerName", "Worker"))
            .Add(Col("AssignDate", "Assigned", 70))
            .Add(Col("WorkerDelDate", "Due", 70))
            .Add(Col("CompletedDate", "Completed", 70))
            .Add(Col("Location", "Location"))
        End With
        SetFormats(DG.Grid)
    End Sub

    ''' <summary>
    ''' Jobs queued for the active worker. The due date and wages can be changed before the batch
    ''' is allotted.
    ''' </summary>
    Public Shared Sub CreateColumnsDgAllotments(ByRef DG As gbDataGrid)
        Prepare(DG.Grid)
        DG.Grid.ReadOnly = False
        With DG.Grid.Columns
            .Add(Col("VcNumber", "Invoice #", 60))
            .Add(Col("VcDate", "Inv Date", 70))
            .Add(Col("CustomerName", "Customer", 150))
            .Add(Col("ItemName", "Item", 150))
            .Add(Col("OQnt", "Qty", 40))
            .Add(Col("CurrentProcess", "Process"))
            .Add(Col("AssignDate", "Assigned", 70))
            .Add(Col("WorkerDelDate", "Due", 70))
            .Add(Col("wages", "Wages", 70))
        End With
        DG.Grid.Columns("WorkerDelDate").ReadOnly = False
        DG.Grid.Columns("wages").ReadOnly = False
        SetFormats(DG.Grid)
    End Sub

    ''' <summary>
    ''' Jobs collected from the active worker. BulkProcessFinish finishes the jobs whose status is
    ''' 1, with the wages as entered here; the Finish tick sets that status.
    ''' </summary>
    Public Shared Sub CreateColumnsDgCollections(ByRef DG As gbDataGrid)
        Dim G As DataGridView = DG.Grid
        Prepare(G)
        G.ReadOnly = False
        With G.Columns
            .Add(Col("VcNumber", "Invoice #", 60))
            .Add(Col("VcDate", "Inv Date", 70))
            .Add(Col("CustomerName", "Customer", 150))
            .Add(Col("ItemName", "Item", 150))
            .Add(Col("OQnt", "Qty", 40))
            .Add(Col("CurrentProcess", "Process"))
            .Add(Col("wages", "Wages", 70))
            .Add(Col("CompletedDate", "Completed", 70))
            ' Not bound: status is a Single?, which the grid cannot store a tick in. The tick is
            ' copied to the row's JobAllotment below, as 1 or 2 (the Yes = 1, No = 2 convention).
            .Add(New DataGridViewCheckBoxColumn With {.Name = "Finish", .HeaderText = "Finish", .FillWeight = 40})
        End With
        G.Columns("wages").ReadOnly = False
        SetFormats(G)

        ' A tick is committed at once, so a toolbar click straight after it still finds it.
        Dim CommitTick As DataGridViewCellEventHandler =
            Sub(sender As Object, e As DataGridViewCellEventArgs)
                If e.RowIndex >= 0 AndAlso G.Columns(e.ColumnIndex).Name = "Finish" Then G.EndEdit()
            End Sub
        AddHandler G.CellContentClick, CommitTick
        AddHandler G.CellContentDoubleClick, CommitTick
        AddHandler G.CellValueChanged,
            Sub(sender As Object, e As DataGridViewCellEventArgs)
                If e.RowIndex < 0 OrElse G.Columns(e.ColumnIndex).Name <> "Finish" Then Exit Sub
                Dim J As JobAllotment = TryCast(G.Rows(e.RowIndex).DataBoundItem, JobAllotment)
                If J IsNot Nothing Then
                    J.status = If(CBool(G.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), 1, 2)
                End If
            End Sub
    End Sub
End Class
