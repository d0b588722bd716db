Imports System.Windows.Forms

Namespace DGV
    ''' <summary>
    ''' Payroll jobs of frmPayroll, bound to VoucherItemProcess objects. wages is column 9, under
    ''' summary cell 9 where frmPayroll puts the total.
    ''' </summary>
    Public Class dgvPayrollColumnCollection
        ''' <summary>
        ''' The class sits in the DGV namespace, unlike the other grid builders, so callers must
        ''' qualify or import it.
        ''' </summary>
        Public Shared Sub CreateColumns(ByRef DG As gbDataGrid)
            DG.Grid.AutoGenerateColumns = False
            DG.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            ' Ten columns are added, from VcDate at index 0 to wages at index 9. Their order must
            ' stay as it is for wages to remain under summary cell 9.
            With DG.Grid.Columns
                .Add(New DataGridViewTextBoxColumn With {.Name = "VcDate", .DataPropertyName = "VcDate", .HeaderText = "Inv Date", .FillWeight = 70})
                .Add(New DataGridViewTextBoxColumn With {.Name = "VCNumber", .DataPropertyName = "VCNumber", .HeaderText = "Invoice #", .FillWeight = 60})
                .Add(New DataGridViewTextBoxColumn With {.Name = "Customer", .DataPropertyName = "Customer", .HeaderText = "Customer", .FillWeight = 150})
                .Add(New DataGridViewTextBoxColumn With {.Name = "ItemName", .DataPropertyName = "ItemName", .HeaderText = "Item", .FillWeight = 150})
                .Add(New DataGridViewTextBoxColumn With {.Name = "ProcessName", .DataPropertyName = "ProcessName", .HeaderText = "Process"})
                .Add(New DataGridViewTextBoxColumn With {.Name = "AssignDate", .DataPropertyName = "AssignDate", .HeaderText = "Assigned", .FillWeight = 70})
                .Add(New DataGridViewTextBoxColumn With {.Name = "CompletedDate", .DataPropertyName = "CompletedDate", .HeaderText = "Completed", .FillWeight = 70})
                .Add(New DataGridViewTextBoxColumn With {.Name = "Qty", .DataPropertyName = "Qty", .HeaderText = "Qty", .FillWeight = 40})
                .Add(New DataGridViewTextBoxColumn With {.Name = "Rate", .DataPropertyName = "Rate", .HeaderText = "Rate", .FillWeight = 60})
                .Add(New DataGridViewTextBoxColumn With {.Name = "wages", .DataPropertyName = "wages", .HeaderText = "Wages", .FillWeight = 70})
            End With

            ' The three date columns show the current culture's short date.
            For Each n As String In {"VcDate", "AssignDate", "CompletedDate"}
                DG.Grid.Columns(n).DefaultCellStyle.Format = "d"
            Next
            ' All three numbers are right-aligned, but only Rate and wages get N2 below, so Qty
            ' shows as it is bound.
            For Each n As String In {"Qty", "Rate", "wages"}
                DG.Grid.Columns(n).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            DG.Grid.Columns("Rate").DefaultCellStyle.Format = "N2"
            DG.Grid.Columns("wages").DefaultCellStyle.Format = "N2"

            ' One summary row holds the payroll total.
            DG.AddSummaryRows(1)
            ' The count 10 matches the ten grid columns, so summary cell 9 lies under wages.
            DG.AddSummaryColumns(10)

            DG.RowHeader(0).Text = "Total"
            ' The cell is right-aligned to match the wages column above it.
            DG.SummaryCell(0, 9).TextAlign = ContentAlignment.MiddleRight
        End Sub
    End Class
End Namespace
