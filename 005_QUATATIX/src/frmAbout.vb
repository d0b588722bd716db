''' <summary>
''' When the about dialog loads, it shows the application's product name and version plus two values
''' read from MyDbrt.DBRT; clicking the button closes it.
''' </summary>
Public Class frmAbout

    Private Sub GbButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GbButton1.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "About " & Application.ProductName
        lbProduct.Text = Application.ProductName
        lblVersion.Text = Application.ProductVersion
        lblUserName.Text = MyDbrt.DBRT.B
        lblLicenseNumber.Text = MyDbrt.DBRT.A
    End Sub

End Class
