' Edits one question's title, remark and option list in a modal dialog opened through SetQuestion.
' Options are added to and removed from the question's own list while the dialog is open, so
' SetQuestion keeps a copy of the starting options and puts them back unless the status ends as
' IS_SAVED. Title and remark are copied back only by the save button, which sets IS_SAVED before
' closing. Closing while IS_DIRTY asks whether to save, and a yes answer runs the save path
' instead of closing.
Imports QUATATIX.bradeRix.Common.Common
Public Class frmMsrQues
    Dim A As gbData.Common.Common.Action
    Dim isDataUpdated As MasterStatus = 0
    Dim CLoseAfterSave As Boolean = False

    Dim ques As msrfrmque

    Public Function SetQuestion(ByRef m As msrfrmque) As MasterStatus
        ques = m
        Me.txtQuestion.Text = ques.title
        Me.txtRemark.Text = ques.remark
        If Not IsNothing(ques.defaultopts) Then lstOptions.Items.AddRange(ques.defaultopts.ToArray)
        ' The copy is taken before the dialog opens; a Nothing list leaves nothing to restore.
        Dim origOpts = If(IsNothing(ques.defaultopts), Nothing, ques.defaultopts.ToArray)
        Me.ShowDialog()
        If isDataUpdated <> MasterStatus.IS_SAVED AndAlso Not IsNothing(origOpts) Then
            ques.defaultopts.Clear()
            ques.defaultopts.AddRange(origOpts)
        End If
        m = ques
        Return isDataUpdated
    End Function

    Public Sub FlagDirty()
        isDataUpdated = MasterStatus.IS_DIRTY
    End Sub


    Private Sub frmMsrQues_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If isDataUpdated = MasterStatus.IS_DIRTY Then
            If manager.MsgBox("Would you like to save changes before closing?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.No Then
                MyBase.Dispose()
                Exit Sub
            End If
            ' Save's own Close call comes back to this handler with IS_SAVED and takes the Else
            ' branch. If the title is empty, save returns early and the form stays open.
            e.Cancel = True
            CLoseAfterSave = True
            Me.cmdSave.PerformClick()
        Else
            MyBase.Dispose()
        End If
    End Sub

    Private Sub frmMsrQues_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        If txtQuestion.Text = "" Then
            manager.MsgBox("Question is required?", MsgBoxStyle.Critical, "")
            txtQuestion.Focus()
            Exit Sub
        End If
        ques.title = Me.txtQuestion.Text
        ques.remark = Me.txtRemark.Text
        isDataUpdated = MasterStatus.IS_SAVED
        Me.Close()
    End Sub

    Private Sub GbButton2_Click(sender As System.Object, e As System.EventArgs) Handles GbButton2.Click
        Dim s As String = InputBox("Option " & (lstOptions.Items.Count + 1))
        If s <> "" Then
            ques.defaultopts.Add(s)
            lstOptions.Items.Add(s)
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub GbButton3_Click(sender As System.Object, e As System.EventArgs) Handles GbButton3.Click
        If Not IsNothing(lstOptions.SelectedItem) Then
            If manager.MsgBox("Are you sure to delete!", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.Yes Then
                ' The same index is used in both lists because the list box was filled in the same
                ' order as defaultopts.
                If Not IsNothing(ques.defaultopts) AndAlso lstOptions.SelectedIndex < ques.defaultopts.Count Then
                    ques.defaultopts.RemoveAt(lstOptions.SelectedIndex)
                End If
                lstOptions.Items.RemoveAt(lstOptions.SelectedIndex)
            End If
        End If
    End Sub
End Class
