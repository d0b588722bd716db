''' <summary>
''' This control shows a company logo and title, and each property stores its value and also pushes
''' it to its display control.
''' </summary>
Public Class CompanyInfo


    Public Property CompanyLogo As Image
        Get
            Return _CompanyLogo
        End Get
        Set(value As Image)
            _CompanyLogo = value
            ' Setting Nothing clears the field but leaves the previous image shown in the picture
            ' box.
            If Not IsNothing(value) Then
                Me.PictureBox1.Image = value
            End If
        End Set
    End Property
    Dim _CompanyLogo As Image

    Public Property CompanyTitle As String
        Get
            Return _CompanyTitle
        End Get
        Set(value As String)
            _CompanyTitle = value
            Me.lblTitle.Text = value
        End Set
    End Property
    Dim _CompanyTitle As String

    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click

    End Sub
End Class
