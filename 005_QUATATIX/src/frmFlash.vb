''' <summary>
''' Shows a picture form whose white areas are made transparent, and disposes the form as soon as
''' that picture is clicked.
''' </summary>
Public Class frmFlash
    Public Sub New()


        Me.TransparencyKey = Color.White
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Me.Dispose()
    End Sub

    Private Sub frmFlash_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmFlash_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
