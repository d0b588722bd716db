''' <summary>
''' Shows a string in a text box for editing and hands the edited string back through SetText's
''' ByRef argument. Closing disposes the form, so each instance serves one SetText call.
''' </summary>
Public Class frmRTFeditor
    Dim TmpText As String

    Public Function SetText(ByRef Text As String) As DialogResult
        txtText.Text = Text
        Me.ShowDialog()
        ' Only OK writes back, from TmpText, which only cmdOK sets; Cancel or closing the window
        ' leaves the caller's string unchanged.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Text = TmpText
        End If
        Return Me.DialogResult
    End Function
   
    Private Sub frmRTFeditor_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRTFeditor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        TmpText = txtText.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
