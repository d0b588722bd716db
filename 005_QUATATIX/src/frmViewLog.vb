''' <summary>
''' Shows the company log in an MDI child grid, newest first, with each entry's user title; the user
''' can clear the log after confirming, or press Escape to close.
''' </summary>
Public Class frmViewLog
    Public Sub ShowLog()
        Me.MdiParent = frmMain
        Me.Show()
        Dim us As New users
        us.Load(MyCompany.Database)

        ' This is an inner join, so a log entry whose User matches no loaded user id does not
        ' appear in the grid.
        Dim l = From t In MyCompany.log
                Join u As User In us
                    On t.User Equals u.id
                Order By t.TimeStamp Descending
                Select t.Task, t.MasterText, t.TimeStamp, u.title
        dgRecords.DataSource = l.ToList
    End Sub


    Private Sub ClearLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearLogToolStripMenuItem.Click
        If manager.MsgBox("Are you sure to clear log?", MsgBoxStyle.YesNo, "") = DialogResult.Yes Then
            MyCompany.log.Clear()
            SaveLog()
            dgRecords.DataSource = Nothing
        End If
    End Sub

    Private Sub ByUserToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmViewLog_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If
    End Sub
End Class
