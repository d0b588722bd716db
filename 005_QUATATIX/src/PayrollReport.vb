''' <summary>
''' Carries one payroll report's parameters and can turn them into a one-row table.
''' </summary>
Public Class PayrollReport

    Public Property ReportName As String

    Public Property WorkerName As String

    Public Property WagesAccount

    Public Property StartDate As Date

    Public Property EndDate As Date

    Public Property Period As String

    ''' <summary>
    ''' Wraps this instance in a one-item list, so manager.ConvertToDataTable returns a single-row
    ''' table.
    ''' </summary>
    Public Function ToTable(TableName As String) As DataTable
        Dim tmp As New List(Of PayrollReport)
        tmp.Add(Me)

        Dim tt = manager.ConvertToDataTable(tmp)
        tt.TableName = TableName

        tmp = Nothing

        Return tt

    End Function

End Class
