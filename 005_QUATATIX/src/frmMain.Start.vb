Partial Class frmMain
    ''' <summary>
    ''' Blinks lblMessage after SetGlobalMessage.
    ''' </summary>
    Friend WithEvents tmrMessage As New Timer With {.Interval = 100}

    ''' <summary>
    ''' Reads the company (on the first run: asks for a new company and financial year), then opens
    ''' the dashboard and its bookmarks. With "Use the computer's date as the current date" on, a
    ''' computer's date inside the active year is stored as the current date and read again.
    ''' </summary>
    Public Sub IntCompany()
        ReadCompanyMeta()
        If MyCompany.SysConfig(SysConfigEnum.RealTimeCurrentDate).IntVal <> 0 AndAlso
            Today >= MyCompany.ActiveFY.FyStartDate AndAlso Today <= MyCompany.ActiveFY.FyEndDate Then
            MyCompany.Database.CurrentDateUpdate(Today)
            ReadCompanyMeta()
        End If
        OpenDashboard()
        LoadBookmarks()
    End Sub
End Class
