' Dialog that creates, edits or deletes one measurement form record together with its ordered list
' of questions. The form object in frm is the single shared state: AddNew or Edit fills it and
' binds its Questions list through BS before the modal dialog opens, and the grid buttons then
' add, edit or remove questions in that list. Save copies the text boxes into frm and writes it to
' the database. The object's SendToDBCompleted event then logs the action that was completed.
Option Strict On

Imports System.Windows.Forms
Imports QUATATIX.bradeRix.Common

Public Class frmMsrForm
    ''' <summary>
    ''' Declared WithEvents so that frm_SendToDBCompleted handles whichever object frm currently
    ''' holds, including one assigned later in Edit.
    ''' </summary>
    Private WithEvents frm As New msrfrm
    Private BS As New BindingSource

    Public Function AddNew() As System.Windows.Forms.DialogResult
        ' Cancel is preset so that closing the dialog any way other than a successful save or
        ' delete reports Cancel to the caller.
        Me.DialogResult = DialogResult.Cancel
        BS.DataSource = frm.Questions

        Me.ShowDialog()
        Return Me.DialogResult
    End Function
    Public Function Edit(ByVal id As Integer) As DialogResult
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Replaces the empty new object with the stored record. Because frm is WithEvents, the
        ' event handler moves to this new object.
        frm = MyCompany.Database.msrfrms_SelectByID(id)
        txtFrmName.Text = frm.title
        txtRemark.Text = frm.remark

        BS.DataSource = frm.Questions

        Me.ShowDialog()
        Return Me.DialogResult
    End Function


    Private Sub frmMsrForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The grid is bound here, once the dialog is shown: Mono builds a grid's columns again when
    ''' its form is first shown, which would undo column settings made before ShowDialog.
    ''' </summary>
    Private Sub frmMsrForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgFields.DataSource = BS

        dgFields.Columns("id").Visible = False
        dgFields.Columns("msrfrmid").Visible = False
        dgFields.Columns("Stat").Visible = False
        dgFields.Columns("sr").Visible = False
        dgFields.Columns("title").HeaderText = "Title"
        dgFields.Columns("remark").HeaderText = "Discription"
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If txtFrmName.Text = "" Then
            manager.MsgBox("Form name is required!", MsgBoxStyle.Critical, "")
            txtFrmName.Focus()
            Exit Sub
        End If


        frm.title = txtFrmName.Text
        frm.remark = txtRemark.Text
        Try
            frm.SendToDB(MyCompany.Database)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As gbException
            manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim frmq As New msrfrmque
        ' The question is only numbered and appended if the question dialog reports Saved.
        ' Otherwise the new object is discarded.
        If frmMsrQues.SetQuestion(frmq) = MasterStatus.Saved Then
            ' The new question's sr is one past the current count. For example, with 3 questions
            ' it gets sr 4.
            frmq.sr = frm.Questions.Count + 1
            frm.Questions.Add(frmq)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If IsNothing(dgFields.CurrentRow) Then Exit Sub
        Dim frmQue As msrfrmque = DirectCast(BS.Current, msrfrmque)
        frmQue.Stat = RowState.Deleted
        ' A question removed from the grid is kept in TrashQuestions and marked Deleted.
        ' RemoveCurrent also drops it from the bound Questions list.
        frm.TrashQuestions.Add(frmQue)
        BS.RemoveCurrent()
    End Sub

    Private Sub dgFields_CellContentClick(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles dgFields.CellContentClick

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub dgFields_MouseDecimalClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgFields.MouseDoubleClick
        If IsNothing(dgFields.CurrentRow) Then Exit Sub
        Dim frmQue As msrfrmque = DirectCast(BS.Current, msrfrmque)
        If frmMsrQues.SetQuestion(frmQue) = MasterStatus.Saved Then
            ' Only questions already tied to a stored form (msrfrmid above 0) are marked Modified.
            ' Questions not yet stored keep their existing state.
            If frmQue.msrfrmid > 0 Then frmQue.Stat = RowState.Modified
            ' Refresh makes the grid redraw the edited values, because editing the object does not
            ' notify the binding.
            BS.CurrencyManager.Refresh()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' A form that was never loaded or saved has nothing to delete, so the button does nothing.
        If frm.Stat = RowState.UnInitialized Then Exit Sub
        If manager.MsgBox("Are you sure to delete this form?", MsgBoxStyle.YesNo, "") = DialogResult.Yes Then
            Try
                frm.Delete(MyCompany.Database)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Catch ex As gbException
                ' A failed delete is logged with its error message before the message is shown.
                MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, gbLogItem.ActionENum.Deleted, frm.title & ":" & ex.Message, frm.id)
                manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
            End Try
        End If
    End Sub

    Private Sub frm_SendToDBCompleted(ByVal PkID As Long, ByVal ActionCompleted As gbData.Common.Common.RowState) Handles frm.SendToDBCompleted
        ' Each completed database action is logged under a matching log action. Any other state is
        ' not logged.
        Select Case ActionCompleted
            Case RowState.Inserted
                MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, gbLogItem.ActionENum.Created, frm.title, frm.id)
            Case RowState.Modified
                MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, gbLogItem.ActionENum.ModifiedField, frm.title, frm.id)
            Case RowState.Deleted
                MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, gbLogItem.ActionENum.Deleted, frm.title, frm.id)
        End Select
    End Sub


End Class
