Partial Class frmMain
    ''' <summary>
    ''' Blinks lblMessage after SetGlobalMessage.
    ''' </summary>
    Friend WithEvents tmrMessage As New Timer With {.Interval = 100}

    ''' <summary>
    ''' Reads the company (on the first run: asks for a new company and financial year), then opens
    ''' the dashboard and its bookmarks.
    ''' </summary>
    Public Sub IntCompany()
        ReadCompanyMeta()
        OpenDashboard()
        LoadBookmarks()
    End Sub
End Class
