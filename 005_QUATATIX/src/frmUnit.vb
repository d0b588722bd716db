''' <summary>
''' Modal dialog for creating or editing one unit record. Add starts from a fresh unit object and
''' Edit loads an existing one by id; both then bind the title text box to it and show the form.
''' Save and delete go through the shared database object and return OK. On failure, the error is
''' logged and shown, and the dialog stays open. Closing disposes the form, so use one instance per
''' call.
''' </summary>
Public Class frmUnit
    Private BSUnit As New BindingSource
    Private U As New unit

    Public Function Add() As DialogResult
        ' Preset to Cancel so that closing by the window frame, or by any path that skips a
        ' successful save or delete, reports Cancel.
        DialogResult = Windows.Forms.DialogResult.Cancel
        BindControls()
        ShowDialog()
        Return DialogResult

    End Function

    Public Function Edit(ByVal ID As Integer) As DialogResult
        DialogResult = Windows.Forms.DialogResult.Cancel
        U.id = ID
        U.Load(MyCompany.Database)
        BindControls()
        ShowDialog()
        Return DialogResult
    End Function
    Private Sub BindControls()
        BSUnit.DataSource = U
        ' OnPropertyChanged pushes each keystroke into U.title, so SendToDB saves the current
        ' text. Run this once per instance, because adding a second Text binding throws.
        txtUnit.DataBindings.Add("Text", BSUnit, "title", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        If txtUnit.Text = "" Then
            MsgBox("Enter Unit title!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            U.SendToDB(MyCompany.Database)
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, U.Stat, U.title & ":" & ex.Message, U.id)
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub

  
    Private Sub frmUnit_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub


    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        ' A unit that was never saved has nothing to delete.
        If U.Stat = gbData.Common.Common.RowState.NewRow Then Exit Sub
        If MsgBox("Are you sure to delete this Unit?", MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
            Try
                U.Delete(MyCompany.Database)
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Catch ex As gbException
                MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, U.Stat, U.title & ":" & ex.Message, U.id)
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub GbButton2_Click(sender As System.Object, e As System.EventArgs) Handles GbButton2.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
