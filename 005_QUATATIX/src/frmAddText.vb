''' <summary>
''' Shows a modal editor for a caller's TextBox: AddText keeps the box, shows the form and returns
''' whether the user confirmed. GbButton2 copies the editor's text and font into that box and sets
''' the flag. Closing disposes the form, so each instance serves one call.
''' </summary>
Public Class frmAddText
    Private tmpText As TextBox
    Private isUpdated As Boolean = False

    Public Function AddText(ByRef t As TextBox) As Boolean
        tmpText = t

        Me.ShowDialog()
        t = tmpText
        Return isUpdated
    End Function
    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles GbButton1.Click
        ' The chosen font only shows in txtText until GbButton2 copies it across.
        If dlgFont.ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtText.Font = dlgFont.Font
    End Sub

    Private Sub GbButton2_Click(sender As Object, e As EventArgs) Handles GbButton2.Click
        tmpText.Text = txtText.Text
        tmpText.Font = txtText.Font
        isUpdated = True
        Me.Close()
    End Sub

    Private Sub frmAddText_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub GbButton3_Click(sender As Object, e As EventArgs) Handles GbButton3.Click
        ' Closing the window another way also leaves the flag False.
        isUpdated = False
        Me.Close()
    End Sub
End Class
