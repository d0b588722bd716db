Public Class QuickInvoice
    Event ShowJobCardClick(ByVal ID As Integer)
    Event ShowInvoiceClick(ByVal ID As Integer)
    Event SearchClick(ByVal InvoiceNumber As String)
    Public Property InvoiceID As Integer
    Public WriteOnly Property DataSource As DataRow
        Set(value As DataRow)
            _DataSource = value
            If IsNothing(value) = False Then
                ' Each column must exist in the row and hold a value convertible to its target; a
                ' DBNull here throws.
                Me.InvoiceID = value.Item("PKID")
                Me.lblCustomer.Text = value.Item("CustomerName")
                Me.lblDate.Text = value.Item("VcDate")
                Me.lblDelDate.Text = value.Item("DeliveryDate")
                Me.lblTrialDate.Text = value.Item("TrialDate")
                Me.lblStatus.Text = value.Item("JobStatus")
            Else
                Me.lblCustomer.Text = ""
                Me.lblDate.Text = ""
                Me.lblDelDate.Text = ""
                Me.lblTrialDate.Text = ""
                Me.lblStatus.Text = ""
            End If
        End Set
    End Property
    Dim _DataSource As DataRow
    Private Sub lnkInvoice_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInvoice.LinkClicked
        RaiseEvent ShowInvoiceClick(Me.InvoiceID)
    End Sub

    Private Sub lnkJobCard_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        RaiseEvent ShowJobCardClick(Me.InvoiceID)
    End Sub

    Private Sub txtInvoice_TextChanged(sender As Object, e As EventArgs) Handles txtInvoice.TextChanged

    End Sub

    Private Sub lnkSearch_Click(sender As Object, e As EventArgs) Handles lnkSearch.Click
        ' The link has an image and no text, so no link area: under Mono a click raises Click only.
        ' Raises the text as typed, even when empty; the host runs the lookup and sets DataSource.
        RaiseEvent SearchClick(Me.txtInvoice.Text)
    End Sub
End Class
