Imports System.Windows.Forms

''' <summary>
''' Voucher register, bound to VoucherRegisterRpt. frmVoucherRegister opens the voucher from the
''' bound row's pkid and VcType.
''' </summary>
Public Class dgVoucherRegisterColumns
    ''' <summary>
    ''' Each call adds five more columns, so call it once per grid. Call it before the data source
    ''' is set, so that binding finds these columns already in place.
    ''' </summary>
    Public Shared Sub CreateColumns(ByRef DG As gbDataGrid)
        ' With auto-generation off, binding adds no columns of its own, and each column below
        ' takes its value from the field named in its DataPropertyName.
        DG.Grid.AutoGenerateColumns = False
        DG.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DG.Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        With DG.Grid.Columns
            ' In Fill mode, FillWeight shares out the width in proportion to the column weights.
            ' Here the weights sum to 530 (70+60+100+200+100), so Particulars gets about 200/530,
            ' or 38%, of the grid width.
            .Add(New DataGridViewTextBoxColumn With {.Name = "VcDate", .DataPropertyName = "VcDate", .HeaderText = "Date", .FillWeight = 70})
            .Add(New DataGridViewTextBoxColumn With {.Name = "VCNumber", .DataPropertyName = "VCNumber", .HeaderText = "Voucher #", .FillWeight = 60})
            .Add(New DataGridViewTextBoxColumn With {.Name = "Voucher", .DataPropertyName = "Voucher", .HeaderText = "Voucher Type"})
            .Add(New DataGridViewTextBoxColumn With {.Name = "Particulars", .DataPropertyName = "Particulars", .HeaderText = "Particulars", .FillWeight = 200})
            .Add(New DataGridViewTextBoxColumn With {.Name = "gtotal", .DataPropertyName = "gtotal", .HeaderText = "Amount"})
        End With

        ' Columns are looked up by the Name given at Add, so these strings must match it. "d" is
        ' the current culture's short date, and "N2" shows 1234.5 as 1,234.50 under en-US.
        DG.Grid.Columns("VcDate").DefaultCellStyle.Format = "d"
        DG.Grid.Columns("gtotal").DefaultCellStyle.Format = "N2"
        DG.Grid.Columns("gtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
End Class
