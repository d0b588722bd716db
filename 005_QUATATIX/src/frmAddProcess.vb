' Modal dialog that lets the user pick a process for an itemProcess and set its wage and duration.
' SetProcess binds the process combo, wage and duration controls to the passed item through a
' BindingSource, shows the form, and returns a MasterStatus that records how the form was closed.
' When the combo is validated, the selected row's title, rate and durationDays are copied into the
' form's state and the item.
Imports System.ComponentModel
Imports QUATATIX.bradeRix
Public Class frmAddProcess
    Dim p As itemProcess
    Dim BS As New BindingSource()
    ''' <summary>
    ''' Starts as Nothing, so closing the form in any way other than the three handlers below
    ''' returns the enum's default value.
    ''' </summary>
    Dim isDataUpdated As gbData.Common.Common.MasterStatus = Nothing
    Dim PName As String
    Public Function SetProcess(ByRef Pro As itemProcess) As gbData.Common.Common.MasterStatus

        BS.DataSource = Pro
        p = Pro
        ' The combo is filled before SelectedValue is bound, so the bound ProcessId can match a
        ' loaded row.
        manager.SetDataSource(txtProcess, MyCompany.Database.ProcessSelect, "Pkid", "title", True)
        txtProcess.DataBindings.Add("SelectedValue", BS, "ProcessId")
        txtWages.DataBindings.Add("Value", BS, "rate")
        txtDuration.DataBindings.Add("Value", BS, "duration")
        Me.ShowDialog()
        ' Runs after the dialog closes, only when OK was pressed and an item was validated;
        ' PName stays Nothing if no item was ever validated.
        If isDataUpdated = gbData.Common.Common.MasterStatus.DataAdded AndAlso PName IsNot Nothing Then
            Pro.ProcessName = PName
        End If
        Return isDataUpdated
    End Function

    Private Sub frmAddProcess_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmAddProcess_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        ' A SelectedValue of 0 counts as no process chosen, and the form stays open.
        If txtProcess.SelectedValue = 0 Then
            manager.MsgBox("Select a process!", MsgBoxStyle.Critical, "")
            txtProcess.Focus()
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        isDataUpdated = gbData.Common.Common.MasterStatus.DataAdded
        Me.Close()
    End Sub


    Private Sub txtProcess_EndOfList() Handles txtProcess.EndOfList
        ' Reaching the end of the list closes the form with AddNewData, so SetProcess does not
        ' copy the name.
        isDataUpdated = gbData.Common.Common.MasterStatus.AddNewData
        Me.Close()
    End Sub

    Private Sub txtProcess_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles txtProcess.SelectedIndexChanged

    End Sub

    Private Sub txtProcess_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtProcess.Validating
        If Not IsNothing(txtProcess.SelectedItem) Then
            ' The selected item is cast to DataRowView, so the combo's source must be a DataView
            ' or DataTable with these three columns.
            PName = DirectCast(txtProcess.SelectedItem, System.Data.DataRowView).Item("title").ToString
            p.rate = DirectCast(txtProcess.SelectedItem, System.Data.DataRowView).Item("rate").ToString
            p.duration = DirectCast(txtProcess.SelectedItem, System.Data.DataRowView).Item("durationDays").ToString
        End If
    End Sub

    Private Sub GbButton3_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' Cancelling does not undo rate or duration values that validation has already written to
        ' the item.
        isDataUpdated = gbData.Common.Common.MasterStatus.DataCancelled
        Me.Close()
    End Sub


End Class
