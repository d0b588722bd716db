Imports System.Windows.Forms

Public Class dgvSundriesColumns
    ''' <summary>
    ''' Sets AutoGenerateColumns off before adding columns, so binding a data source shows only
    ''' these four. Each column's DataPropertyName binds it to the source field of the same name.
    ''' </summary>
    Public Shared Sub CreateColumns(ByRef DG As gbDataGrid)
        Dim AmtType As DataGridViewTextBoxColumn
        Dim AccName As DataGridViewTextBoxColumn
        Dim DrAmt As DataGridViewTextBoxColumn
        Dim CrAmt As DataGridViewTextBoxColumn

        DG.Grid.AutoGenerateColumns = False
        DG.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill


        'AmtType
        AmtType = New DataGridViewTextBoxColumn
        With AmtType
            .Name = "AmtType"
            .DataPropertyName = "AmtType"
            .HeaderText = "Dr/Cr"
        End With
        DG.Grid.Columns.Add(AmtType)


        'AccName
        AccName = New DataGridViewTextBoxColumn
        With AccName
            .Name = "AccName"
            .DataPropertyName = "AccName"
            .HeaderText = "Account"
        End With
        DG.Grid.Columns.Add(AccName)


        'DrAmt
        DrAmt = New DataGridViewTextBoxColumn
        With DrAmt
            ' The Dr. column's name and bound field are "dr", not the variable name "DrAmt". A
            ' lookup by column name or a data field must use "dr".
            .Name = "dr"
            .DataPropertyName = "dr"
            .HeaderText = "Dr."
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        DG.Grid.Columns.Add(DrAmt)

        'CrAmt
        CrAmt = New DataGridViewTextBoxColumn
        With CrAmt
            .Name = "cr"
            .DataPropertyName = "cr"
            .HeaderText = "Cr."
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        DG.Grid.Columns.Add(CrAmt)

        DG.AddSummaryRows(1)
        ' Four summary columns, one for each grid column added above, so summary cell indices
        ' match column indices.
        DG.AddSummaryColumns(4)

        DG.RowHeader(0).Text = "Total"
        ' Indices 2 and 3 are the Dr. and Cr. columns, the third and fourth added. Their totals
        ' are right-aligned like the amounts above them.
        DG.SummaryCell(0, 2).TextAlign = ContentAlignment.MiddleRight
        DG.SummaryCell(0, 3).TextAlign = ContentAlignment.MiddleRight


    End Sub
End Class
