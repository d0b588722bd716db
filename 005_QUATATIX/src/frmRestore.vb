''' <summary>
''' Shows a modal choice between starting a new company and restoring from a chosen file, then
''' reports the pick through a shared ReturnData that the click handlers fill before closing.
''' </summary>
Public Class frmRestore
    Public Enum TaskEnum
        Cancel = 0
        NewCompanmy = 1
        Restore = 2
    End Enum

    Public Structure ReturnData
        Friend Tsk As TaskEnum
        Friend RestoreFile As String
    End Structure

    Private OP As ReturnData
    Public Function SelectDBOption() As ReturnData
        ' Cancel is set before showing, so closing the dialog any other way returns Cancel.
        OP.Tsk = TaskEnum.Cancel
        Me.ShowDialog()
        Return OP
    End Function


    Private Sub lblNew_Click(sender As System.Object, e As System.EventArgs) Handles lblNew.Click
        OP.Tsk = TaskEnum.NewCompanmy
        Me.Close()
    End Sub

    Private Sub lblRestore_Click(sender As System.Object, e As System.EventArgs) Handles lblRestore.Click
        ' If the file dialog is dismissed, the form stays open and nothing is recorded.
        If ofdRestoreFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OP.Tsk = TaskEnum.Restore
            OP.RestoreFile = ofdRestoreFile.FileName
            Me.Close()
        End If
    End Sub

    Private Sub frmRestore_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
