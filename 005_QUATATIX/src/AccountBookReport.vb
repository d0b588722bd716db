''' <summary>
''' Carries one account's statement header: identity, contact details, date range, totals and
''' balances. ToTable turns the object into a one-row DataTable by wrapping it in a single-item list
''' for manager.ConvertToDataTable and then giving the table the caller's name.
''' </summary>
Public Class AccountBookReport
    Public Property AccountName As String
    Public Property AccountCode As String
    Public Property Contact As String
    Public Property Email As String
    Public Property Mobile As String
    Public Property ReportName As String
    Public Property StartDate As DateTime
    Public Property EndDate As DateTime
    Public Property TotalDebit As Decimal
    Public Property TotalCredit As Decimal
    Public Property OpeningBalance As Decimal
    Public Property CloseingBalance As Decimal
    Public Function ToTable(ByVal TableName As String) As DataTable
        Dim mList As New List(Of AccountBookReport)
        mList.Add(Me)

        Dim dt As DataTable = manager.ConvertToDataTable(mList)
        dt.TableName = TableName
        mList = Nothing
        Return dt
    End Function
End Class
