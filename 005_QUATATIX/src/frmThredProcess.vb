''' <summary>
''' "Please wait" box shown while a long task runs on another thread. It never blocks its caller;
''' the caller closes it with Close when the task ends (frmMain.ShowWaiting/HideWaiting).
''' </summary>
Public Class frmThredProcess

    ''' <summary>
    ''' Shows the box modelessly and returns at once, so the caller can start its thread after this
    ''' call. The box is painted before returning, because the caller may keep the UI thread busy.
    ''' </summary>
    Public Sub ShowProgress(ByVal msg As String)
        lblMessage.Text = msg
        Show()
        Refresh()
    End Sub

End Class
