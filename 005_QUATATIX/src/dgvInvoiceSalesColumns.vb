Imports System.Windows.Forms

''' <summary>
''' Sales grid of frmInvoice, bound to the voucher's SalesPostings: one credit posting per
''' revenue account. frmInvoice puts the subtotal in summary cell 1.
''' </summary>
Public Class dgvInvoiceSalesColumns
    Public Shared Sub CreateColumns(ByRef DG As gbDataGrid)
        DG.Grid.AutoGenerateColumns = False
        DG.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        DG.Grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "AccName", .DataPropertyName = "AccName", .HeaderText = "Sales Account", .FillWeight = 200})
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
