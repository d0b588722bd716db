Imports System.Data.SQLite
Imports QUATATIX.bradeRix.Common

Namespace bradeRix
Partial Public Class gbDatabase

    ''' <summary>
    ''' The sales invoice with this number in the given financial year, with the columns the
    ''' dashboard's quick invoice view reads; Nothing when there is none. Nulls come back as empty
    ''' text (JobStatus as 0), because that view cannot show DBNull.
    ''' </summary>
    Public Function InvoiceQuickInfoByVCNumber(ByVal VCNumber As String, ByVal FyID As Integer) As DataRow
        Dim sql As String = <c>
select Voucher.PkID,ifnull(account.title,'') as CustomerName,ifnull(Voucher.VcDate,'') as VcDate,
ifnull(Voucher.DeliveryDate,'') as DeliveryDate,ifnull(Voucher.TrialDate,'') as TrialDate,ifnull(Voucher.JobStatus,0) as JobStatus
from Voucher
left join account on account.pkid=Voucher.A_AccID
where Voucher.VCNumber=@VCNumber and Voucher.VcType=@VcType and Voucher.FyID=@FyID
order by Voucher.PkID desc limit 1
                          </c>.Value

        Dim cmd As New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("VCNumber", DbType.String).Value = VCNumber
        cmd.Parameters.Add("VcType", DbType.Int32).Value = VoucherEnum.SaleInvoice
        cmd.Parameters.Add("FyID", DbType.Int32).Value = FyID

        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter(cmd)
        da.Fill(dt)
        da.Dispose()
        cmd.Dispose()

        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

End Class
End Namespace
