''' <summary>
''' This Structure connected with gbAccMeasureBL Class
''' </summary>
''' <remarks></remarks>
Public Structure PreviousMsr
    Public HasLastRecord As Boolean
    Public LastVisitDate As Date
    Public A_AccId As Integer
    Public ItemId As Integer
    Public VoucherLineID As Integer
    Public msrFrmId As Integer
    ''' <summary>
    ''' Copies of this structure share one MsrData table, because DataTable is a reference type.
    ''' </summary>
    Public MsrData As DataTable
    Public ClearForm As Boolean
End Structure
