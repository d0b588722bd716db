Imports System.Windows.Forms

''' <summary>
''' Item grid of frmInvoice, bound to the voucher's VoucherItem lines. Column 8 is the line
''' amount before tax, because frmInvoice puts the subtotal in summary cell 8.
''' </summary>
Public Class dgvInvoiceItemsColumns
    ''' <summary>
    ''' currencySymbol goes only into the header text. With "$", Cur is " ($)" and the Rate header
    ''' reads "Rate ($)"; the cell values are not converted.
    ''' </summary>
    Public Shared Sub CreateColumns(ByRef DG As gbDataGrid, ByVal currencySymbol As String)
        Dim Cur As String = " (" & currencySymbol & ")"

        ' Auto-generation is off, so only the eleven columns below exist. Their order fixes the
        ' indexes that the summary cells rely on.
        DG.Grid.AutoGenerateColumns = False
        DG.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        With DG.Grid.Columns
            .Add(New DataGridViewTextBoxColumn With {.Name = "LineSr", .DataPropertyName = "LineSr", .HeaderText = "Sr", .FillWeight = 30})
            .Add(New DataGridViewTextBoxColumn With {.Name = "ItemName", .DataPropertyName = "ItemName", .HeaderText = "Item", .FillWeight = 200})
            .Add(New DataGridViewTextBoxColumn With {.Name = "OQnt", .DataPropertyName = "OQnt", .HeaderText = "Qty", .FillWeight = 50})
            .Add(New DataGridViewTextBoxColumn With {.Name = "UnitName", .DataPropertyName = "UnitName", .HeaderText = "Unit", .FillWeight = 60})
            .Add(New DataGridViewTextBoxColumn With {.Name = "price", .DataPropertyName = "price", .HeaderText = "Rate" & Cur})
            .Add(New DataGridViewTextBoxColumn With {.Name = "discRate", .DataPropertyName = "discRate", .HeaderText = "Disc %", .FillWeight = 50})
            .Add(New DataGridViewTextBoxColumn With {.Name = "TaxClass", .DataPropertyName = "TaxClass", .HeaderText = "Tax", .FillWeight = 80})
            .Add(New DataGridViewTextBoxColumn With {.Name = "taxrate", .DataPropertyName = "taxrate", .HeaderText = "Tax %", .FillWeight = 50})
            ' Counting from LineSr at 0, SubAmount is index 8. Adding or removing a column before
            ' it moves it away from summary cell 8, where frmInvoice writes the subtotal.
            .Add(New DataGridViewTextBoxColumn With {.Name = "SubAmount", .DataPropertyName = "SubAmount", .HeaderText = "Amount" & Cur})
            .Add(New DataGridViewTextBoxColumn With {.Name = "TaxAmount", .DataPropertyName = "TaxAmount", .HeaderText = "Tax Amt" & Cur})
            .Add(New DataGridViewTextBoxColumn With {.Name = "lineTotal", .DataPropertyName = "lineTotal", .HeaderText = "Total" & Cur})
        End With

        ' Quantity is formatted with the money columns, so a quantity of 3 shows as 3.00. Every
        ' name here must match a Name added above.
        For Each n As String In {"OQnt", "price", "discRate", "taxrate", "SubAmount", "TaxAmount", "lineTotal"}
            DG.Grid.Columns(n).DefaultCellStyle.Format = "N2"
            DG.Grid.Columns(n).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        ' One summary row carries the totals.
        DG.AddSummaryRows(1)
        ' The count 11 equals the number of grid columns added above, which keeps summary cell 8
        ' under SubAmount.
        DG.AddSummaryColumns(11)

        DG.RowHeader(0).Text = "Total"
        ' The cell is right-aligned to line up with the right-aligned N2 amounts above it.
        DG.SummaryCell(0, 8).TextAlign = ContentAlignment.MiddleRight
    End Sub
End Class
