Imports System.Windows.Forms

''' <summary>
''' Sales register, bound to InvoicesSelectRptSalesRegister. The hidden pkid column keeps the
''' others at the indexes frmSalesRegister uses: gtotal is column 8, under summary cell 8, and
''' summary cell 1 starts a new invoice.
''' </summary>
Public Class dgvSalesRegisterColumns
    ''' <summary>
    ''' The column order below sets the indexes that frmSalesRegister uses for the summary cells.
    ''' The pkid column counts as index 0 even though it is hidden.
    ''' </summary>
    Public Shared Sub CreateColumns(ByRef DG As gbDataGrid)
        DG.Grid.AutoGenerateColumns = False
        DG.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DG.Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        With DG.Grid.Columns
            ' The hidden column has no header text. Removing it would shift gtotal from index 8 to
            ' 7 and break the alignment with summary cell 8.
            .Add(New DataGridViewTextBoxColumn With {.Name = "pkid", .DataPropertyName = "pkid", .Visible = False})
            .Add(New DataGridViewTextBoxColumn With {.Name = "VcDate", .DataPropertyName = "VcDate", .HeaderText = "Date", .FillWeight = 70})
            .Add(New DataGridViewTextBoxColumn With {.Name = "VCNumber", .DataPropertyName = "VCNumber", .HeaderText = "Invoice #", .FillWeight = 60})
            .Add(New DataGridViewTextBoxColumn With {.Name = "Customer", .DataPropertyName = "Customer", .HeaderText = "Customer", .FillWeight = 200})
            .Add(New DataGridViewTextBoxColumn With {.Name = "DeliveryDate", .DataPropertyName = "DeliveryDate", .HeaderText = "Del Date", .FillWeight = 70})
            .Add(New DataGridViewTextBoxColumn With {.Name = "SubTotal", .DataPropertyName = "SubTotal", .HeaderText = "Sub Total"})
            .Add(New DataGridViewTextBoxColumn With {.Name = "TaxAmount", .DataPropertyName = "TaxAmount", .HeaderText = "Tax"})
            .Add(New DataGridViewTextBoxColumn With {.Name = "roundedOff", .DataPropertyName = "roundedOff", .HeaderText = "Rounded Off", .FillWeight = 70})
            ' Counting pkid 0, VcDate 1, VCNumber 2, Customer 3, DeliveryDate 4, SubTotal 5,
            ' TaxAmount 6, roundedOff 7, this column is index 8.
            .Add(New DataGridViewTextBoxColumn With {.Name = "gtotal", .DataPropertyName = "gtotal", .HeaderText = "Total"})
            ' JobStatus is index 9, the last column, and gets no format, so it shows the bound
            ' value as it is.
            .Add(New DataGridViewTextBoxColumn With {.Name = "JobStatus", .DataPropertyName = "JobStatus", .HeaderText = "Job Status", .FillWeight = 70})
        End With

        DG.Grid.Columns("VcDate").DefaultCellStyle.Format = "d"
        DG.Grid.Columns("DeliveryDate").DefaultCellStyle.Format = "d"
        ' Only the four money columns get N2 and right alignment; the date columns were given "d"
        ' just above.
        For Each n As String In {"SubTotal", "TaxAmount", "roundedOff", "gtotal"}
            DG.Grid.Columns(n).DefaultCellStyle.Format = "N2"
            DG.Grid.Columns(n).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        DG.AddSummaryRows(1)
        ' The count 10 matches the ten grid columns, hidden pkid included.
        DG.AddSummaryColumns(10)

        DG.RowHeader(0).Text = "Total"
        ' Summary cell 1 sits under the VcDate column and holds the text "New Invoice", not a
        ' total.
        DG.SummaryCell(0, 1).Text = "New Invoice"
        ' Only the gtotal cell is right-aligned, since it is the cell that holds the total.
        DG.SummaryCell(0, 8).TextAlign = ContentAlignment.MiddleRight
    End Sub
End Class
