''' <summary>
''' Shows a modal preview grid for one measurement form. ShowPreview builds a read-only question
''' column and an answer combo column, binds both through BS to that form's preview data, then
''' blocks in ShowDialog. Whenever the current row changes, BS_CurrentChanged copies that row's
''' remark into lblRemark. Closing the form disposes it, so each instance can show only one preview.
''' </summary>
Public Class frmPreview
    Private WithEvents BS As New BindingSource
    Public Sub ShowPreview(frmID As Integer)
        ' Columns are added by hand so the grid shows only question and answer, not every field of
        ' the data source.
        dgRecords.AutoGenerateColumns = False
        Dim qestCol As New DataGridViewTextBoxColumn
        With qestCol
            .Name = "ques"
            .DataPropertyName = "ques"
            .HeaderText = "Question"
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Yellow
        End With
        dgRecords.Columns.Add(qestCol)

        Dim valueCol As New gbDataGridViewCustomComboBoxColumn
        With valueCol
            .DataPropertyName = "answervalue"
            .Name = "answervalue"
            .HeaderText = "Answer"
        End With
        dgRecords.Columns.Add(valueCol)
        ' DropDown style lets the answer cell take typed text as well as list choices.
        valueCol.DropDownStyle = ComboBoxStyle.DropDown

        BS.DataSource = MyCompany.Database.MeasurementFormPreviewData(frmID)
        dgRecords.DataSource = BS
        Me.ShowDialog()
    End Sub

    Private Sub frmPreview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmPreview_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles GbButton1.Click
        Me.Close()
    End Sub

    Private Sub dgRecords_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub

    Private Sub dgRecords_Move(sender As Object, e As EventArgs) Handles dgRecords.Move

    End Sub

    Private Sub dgRecords_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecords.RowEnter

    End Sub

    Private Sub BS_CurrentChanged(sender As Object, e As EventArgs) Handles BS.CurrentChanged
        ' With no current row, such as on empty data, the label is cleared instead of reading a
        ' remark from Nothing.
        If BS.Current Is Nothing Then
            lblRemark.Text = ""
            Exit Sub
        End If
        lblRemark.Text = BS.Current("remark")
    End Sub
End Class
