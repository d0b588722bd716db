Imports QUATATIX.bradeRix.Common.Common
''' <summary>
''' Adds, edits and deletes one location through a modal dialog backed by a single Location object.
''' Add shows the dialog with a fresh object, while Edit first loads the record by ID and fills the
''' text box. Save and delete both write through that object, and its SendToDBCompleted event posts
''' a global message naming the title. Callers read the returned DialogResult, which this code sets
''' to OK only after a successful save or delete.
''' </summary>
Public Class frmLocation

#Region "Declaration"
    Private WithEvents LOC As Location = New Location
#End Region

#Region "Public method"
    Public Function Add() As DialogResult
        Me.ShowDialog()
        Return Me.DialogResult
    End Function

    Public Function Edit(ID As Integer) As DialogResult
        ' The ID is assigned before Load runs, and the loaded title then fills the box before the
        ' dialog is shown.
        LOC.ID = ID
        LOC.Load(MyCompany.Database)
        txtLocation.Text = LOC.Title
        Me.ShowDialog()
        Return Me.DialogResult
    End Function
#End Region

#Region "Controls events"
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If txtLocation.Text = "" Then
            manager.MsgBox("Please enter location name!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        LOC.Title = txtLocation.Text
        ' On a gbException the message is shown and the dialog stays open, so the user can correct
        ' the entry and retry.
        Try
            LOC.SendToDB(MyCompany.Database)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch gbEx As gbException
            manager.MsgBox(gbEx.Message)
        End Try
    End Sub

    Private Sub frmLocation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmLocation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
#End Region

#Region "Handler events"
    Private Sub LOC_SendToDBCompleted(PkID As Long, ActionCompleted As RowState) Handles LOC.SendToDBCompleted
        Select Case ActionCompleted
            Case RowState.Create
                SetGlobalMessage("Location '{0}' is created." , {LOC.Title})
            Case RowState.Delete
                SetGlobalMessage("Location '{0}' is deleted." , {LOC.Title})
            Case RowState.Update
                SetGlobalMessage("Location '{0}' is updated." , {LOC.Title})
        End Select
    End Sub
#End Region

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Delete acts only when the state is Update; in any other state the button does nothing.
        If LOC.Stat = RowState.Update Then
            If manager.MsgBox("Are you sure to delete?", MsgBoxStyle.YesNo) = DialogResult.Yes Then
                Try
                    LOC.Stat = RowState.Delete
                    LOC.Delete(MyCompany.Database)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Catch gbEx As gbException
                    manager.MsgBox(gbEx.Message)
                    ' Restores the Update state set aside for the failed delete, so a later save
                    ' still treats the record as an update.
                    LOC.Stat = RowState.Update
                End Try
            End If
        End If
        End Sub
End Class
