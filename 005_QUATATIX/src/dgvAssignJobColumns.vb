Imports System.Windows.Forms

''' <summary>
''' Builds the step grid of frmWorkAllocation, bound to VoucherItemProcessByVoucherLineID.
''' frmWorkAllocation formats and reads the column named Status; the other values it reads from
''' the bound row.
''' </summary>
Public Class dgvAssignJobColumns
    ''' <summary>
    ''' The work happens in the constructor, so creating an instance builds the columns, and the
    ''' instance holds nothing. This builder takes a plain DataGridView and adds no summary row.
    ''' </summary>
    Public Sub New(ByVal DG As DataGridView)
        ' No AutoSizeColumnsMode is set here, so the FillWeight values below take effect only if
        ' the caller puts the grid in Fill mode.
        DG.AutoGenerateColumns = False

        With DG.Columns
            .Add(New DataGridViewTextBoxColumn With {.Name = "Process", .DataPropertyName = "Process", .HeaderText = "Process", .FillWeight = 150})
            .Add(New DataGridViewTextBoxColumn With {.Name = "Worker", .DataPropertyName = "Worker", .HeaderText = "Worker", .FillWeight = 150})
            .Add(New DataGridViewTextBoxColumn With {.Name = "qty", .DataPropertyName = "qty", .HeaderText = "Qty", .FillWeight = 50})
            .Add(New DataGridViewTextBoxColumn With {.Name = "wages", .DataPropertyName = "wages", .HeaderText = "Wages", .FillWeight = 70})
            ' The column is found by its Name "Status" but binds through the DataPropertyName
            ' "status", so renaming either one affects a different side.
            .Add(New DataGridViewTextBoxColumn With {.Name = "Status", .DataPropertyName = "status", .HeaderText = "Status"})
            .Add(New DataGridViewTextBoxColumn With {.Name = "WorkerDelDate", .DataPropertyName = "WorkerDelDate", .HeaderText = "Due", .FillWeight = 70})
        End With

        DG.Columns("qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DG.Columns("wages").DefaultCellStyle.Format = "N2"
        DG.Columns("wages").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The due date shows as the current culture's short date, and only the display changes,
        ' not the bound value.
        DG.Columns("WorkerDelDate").DefaultCellStyle.Format = "d"
    End Sub
End Class
