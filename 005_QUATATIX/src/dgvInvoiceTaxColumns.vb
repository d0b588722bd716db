Imports System.Windows.Forms

''' <summary>
''' Tax grid of frmInvoice, bound to the voucher's TaxPostings: one credit posting per tax
''' account. frmInvoice puts the tax total in summary cell 1.
''' </summary>
Public Class dgvInvoiceTaxColumns
    Public Shared Sub CreateColumns(ByRef DG As gbDataGrid)
        DG.Grid.AutoGenerateColumns = False
        DG.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        DG.Grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "AccName", .DataPropertyName = "AccName", .HeaderText = "Tax", .FillWeight = 200})
        Dim Amt As New DataGridViewTextBoxColumn With {.Name = "Cr", .DataPropertyName = "Cr", .HeaderText = "Amount"}
        Amt.DefaultCellStyle.Format = "N2"
        Amt.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DG.Grid.Columns.Add(Amt)

        DG.AddSummaryRows(1)
        DG.AddSummaryColumns(2)

        DG.RowHeader(0).Text = "Total"
        DG.SummaryCell(0, 1).TextAlign = ContentAlignment.MiddleRight
    End Sub
End Class
