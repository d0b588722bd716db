''' <summary>
''' Runs a modal login dialog. ShowLogin shows the form and returns the result it closed with. The
''' OK button passes the typed id and password to UserAuth, which is also given MyCompany.User. On
''' success the button records a log entry and closes with OK. GbButton2 closes with Cancel.
''' </summary>
Public Class frmLogin

    Public Function ShowLogin() As DialogResult
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.ShowDialog()
        Return DialogResult
    End Function

    Private Sub frmLogin_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
    End Sub

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


    Private Sub GbButton2_Click(sender As Object, e As EventArgs) Handles GbButton2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Dim ok As Integer
        ok = MyCompany.Database.UserAuth(txtUid.Text, txtPassword.Text, MyCompany.User)
        ' UserAuth codes 1 and 2 both count as success. Code 3 clears both boxes and refocuses the
        ' id box for a retry. Any other code leaves the form open and shows no message.
        Select Case ok
            Case 1, 2
                LogSuccess()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Case 3
                manager.MsgBox("Invalid login credentials.", MsgBoxStyle.Critical, "")
                txtUid.Clear()
                txtPassword.Clear()
                txtUid.Focus()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' The log entry takes its user id and title from MyCompany.User, so it must run after UserAuth
    ''' returns.
    ''' </summary>
    Private Sub LogSuccess()
        Dim l As New gbLogItem
        With l
            .Task = gbLogItem.ActionENum.UserAuth
            .TimeStamp = Now()
            .User = MyCompany.User.id
            .MasterText = MyCompany.User.title & " : Success"
        End With
        MyCompany.log.Add(l)
    End Sub
End Class
