''' <summary>
''' Plain holder for a report's title, date range, SQL text and form id.
''' </summary>
Public Class MyReport
    Public Property id As Integer
    Public Property title As String
    Public Property FromDate As Date
    Public Property ToDate As Date
    Public Property SQL As String
    Public Property frmID As Integer
End Class
