' Shows a modal dialog for creating, editing or deleting one process record held in p. Add marks p
' as new and Edit loads it by ID; BindControls then ties the text boxes through BS to p's title,
' remark, rate and durationDays, so edits flow straight into p. OK writes p to MyCompany.Database
' and Delete removes a stored record. Both set DialogResult to OK, which becomes the return value
' of Add or Edit. Closing the form in any way disposes it.
Imports QUATATIX.bradeRix.Common
Imports gbDatabase
Public Class frmProcess

    Dim p As New process
    Dim BS As New BindingSource
    '********************************* I N T I A L I Z E  S U B *****************
    Private Sub BindControls()
        ' Defaults the result to Cancel, so closing with Escape, the window box or Cancel reports
        ' no change to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        BS.DataSource = p

        Me.txtTitle.DataBindings.Add("Text", BS, "title")
        Me.txtRemark.DataBindings.Add("Text", BS, "remark")
        Me.txtWages.DataBindings.Add("Value", BS, "rate")
        Me.txtDuration.DataBindings.Add("Value", BS, "durationDays")
    End Sub
    '********************************* A D D  *****************
    Public Function Add() As DialogResult
        Me.Text = "New Process Master"

        ' The record is marked as added before binding, so cmdDelete_Click ignores a record that
        ' was never saved.
        p.Stat = Common.RowState.AddedState
        BindControls()

        Me.ShowDialog()
        Return Me.DialogResult
    End Function

    '********************************* E D I T  *****************
    Public Function Edit(id As Integer) As DialogResult
        Me.Text = "Edit Process Master"

        p.PkID = id
        ' Fills p from the database before binding, so the controls open showing the stored
        ' values.
        MyCompany.Database.ProcessSelectByID(p)
        BindControls()

        Me.ShowDialog()
        Return Me.DialogResult
    End Function
    '********************************* F O R M    C L O S I N G ********************
    Private Sub frmProcess_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    '********************************* K E Y   P R E S S E D **************************
    Private Sub frmProcess_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close() : e.Handled = True : e.SuppressKeyPress = True
        End If
    End Sub
    '********************************* F O R M    L O A D ********************
    Private Sub frmProcess_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    '********************************* C L I C K E D **********************************
    Private Sub GbButton1_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        ' An empty title blocks the save and keeps the dialog open.
        If txtTitle.Text = "" Then
            MsgBox("Process name is required!", MsgBoxStyle.Critical)
        Else
            Try
                p.SendToDB(MyCompany.Database)
                ' Setting DialogResult on a modal form closes it. After an exception the dialog
                ' stays open so the user can correct the input.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    '********************************* C L I C K E D **********************************
    Private Sub GbButton2_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtTitle_TextChanged(sender As Object, e As EventArgs) Handles txtTitle.TextChanged

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As System.EventArgs) Handles cmdDelete.Click
        Dim r As DialogResult

        ' Delete acts only on a record in the existing state. Only gbException is caught here.
        If p.Stat = Common.RowState.ExistingState Then
            Try
                r = MsgBox("Are you sure to delete this Process?", MsgBoxStyle.YesNo)
                If r = MsgBoxResult.Yes Then
                    p.Delete(MyCompany.Database)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            Catch ex As gbException
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
End Class
