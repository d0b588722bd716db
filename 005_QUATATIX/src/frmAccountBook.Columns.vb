Imports System.Windows.Forms

Partial Class frmAccountBook
    ''' <summary>
    ''' Ledger grid, bound to VoucherPostingByRPT. Dr and Cr are columns 4 and 5, under the
    ''' summary cells where ExecuteSQL puts the opening balance (row 0), the totals (row 1) and the
    ''' closing balance (row 2); summary cell (0, 0) shows the record count.
    ''' </summary>
    Private Sub CreateColumns(ByRef DG As gbDataGrid)
        ' Auto-generation is off, so only the seven columns below appear. Dr and Cr must stay at
        ' indexes 4 and 5 to line up with the summary cells.
        DG.Grid.AutoGenerateColumns = False
        DG.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DG.Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        With DG.Grid.Columns
            .Add(New DataGridViewTextBoxColumn With {.Name = "VcDate", .DataPropertyName = "VcDate", .HeaderText = "Date", .FillWeight = 70})
            .Add(New DataGridViewTextBoxColumn With {.Name = "VCNumber", .DataPropertyName = "VCNumber", .HeaderText = "Voucher #", .FillWeight = 60})
            .Add(New DataGridViewTextBoxColumn With {.Name = "VcTypeName", .DataPropertyName = "VcTypeName", .HeaderText = "Voucher Type"})
            .Add(New DataGridViewTextBoxColumn With {.Name = "AccountName", .DataPropertyName = "AccountName", .HeaderText = "Particulars", .FillWeight = 200})
            .Add(New DataGridViewTextBoxColumn With {.Name = "Dr", .DataPropertyName = "Dr", .HeaderText = "Dr."})
            .Add(New DataGridViewTextBoxColumn With {.Name = "Cr", .DataPropertyName = "Cr", .HeaderText = "Cr."})
            .Add(New DataGridViewTextBoxColumn With {.Name = "remark", .DataPropertyName = "remark", .HeaderText = "Remark", .FillWeight = 150})
        End With

        ' Dr and Cr are right-aligned but get no number format, so the amounts show as the bound
        ' values format themselves.
        DG.Grid.Columns("VcDate").DefaultCellStyle.Format = "d"
        DG.Grid.Columns("Dr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DG.Grid.Columns("Cr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Three summary rows are added, indexed 0, 1 and 2 in the order the row headers are set
        ' below.
        DG.AddSummaryRows(3)
        ' The count 7 equals the number of grid columns, so summary columns 4 and 5 sit under Dr
        ' and Cr.
        DG.AddSummaryColumns(7)

        DG.RowHeader(0).Text = "Opening"
        DG.RowHeader(1).Text = "Total"
        DG.RowHeader(2).Text = "Closing"
        ' The loop right-aligns the Dr and Cr cells of all three summary rows. Cell (0, 0), which
        ' holds the record count, keeps the default alignment.
        For r As Integer = 0 To 2
            DG.SummaryCell(r, 4).TextAlign = ContentAlignment.MiddleRight
            DG.SummaryCell(r, 5).TextAlign = ContentAlignment.MiddleRight
        Next
    End Sub
End Class
