''' <summary>
''' Shows a modal dialog for editing the configuration objects the caller passes in. ShowConfig
''' checks each argument: an object whose direct base type is gbLocalConfiguration goes into the
''' property grid with EditMode set. A MasterSetup has its numbering fields copied into the input
''' controls. Only the panels for the kinds received are made visible. Save copies the control
''' values back into the MasterSetup and returns OK, while Cancel returns Cancel. The property grid
''' edits its object directly, so grid changes do not wait for Save.
''' </summary>
Public Class frmFormConfig
    Private tmpMasterSetup As MasterSetup
    Dim PrvStartNum As Long
 
    Public Function ShowConfig(ByVal ParamArray Cfg() As Object) As DialogResult
        For Each temp As Object In Cfg

            ' BaseType matches only classes derived directly from gbLocalConfiguration, so deeper
            ' subclasses are skipped.
            If temp.GetType.BaseType Is GetType(gbLocalConfiguration) Then
                pnlFrmPConfig.Visible = True
                pgConfig.SelectedObject = temp
                Dim tmp As gbLocalConfiguration = temp
                tmp.EditMode = True
            End If

            If temp.GetType Is GetType(MasterSetup) Then
                tmpMasterSetup = temp
                PrvStartNum = tmpMasterSetup.StartNum
                txtStartingNumber.Value = tmpMasterSetup.StartNum
                txtPrefix.Text = tmpMasterSetup.Prefix
                txtSufix.Text = tmpMasterSetup.Sufix
                txtFieldWidth.Value = tmpMasterSetup.FiledWidth
                pnlMasterConfig.Visible = True
            End If
        Next

        ' Blocks until Save or Cancel sets DialogResult and closes the form.
        Me.ShowDialog()
        Return Me.DialogResult
    End Function


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Stays Nothing when no MasterSetup was passed; then only the dialog result is set.
        If Not IsNothing(tmpMasterSetup) Then
            ' CLng rounds the control's Decimal value to the nearest whole number, with halves
            ' going to even.
            tmpMasterSetup.StartNum = CLng(txtStartingNumber.Value)
            tmpMasterSetup.Prefix = txtPrefix.Text
            tmpMasterSetup.Sufix = txtSufix.Text
            tmpMasterSetup.FiledWidth = txtFieldWidth.Value
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub txtStartingNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartingNumber.TextChanged

    End Sub


    Private Sub PropGridPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmFormConfig_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub lnkEditReport_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim tempReport As New Stimulsoft.Report.StiReport
        tempReport.Design(True)
        tempReport.Dispose()

    End Sub
End Class
