' Wraps job rows from a data view or data table as JobAllotment objects and collects them in a
' bindable list. It then writes worker allotments or process completions back through gbDatabase,
' using one transaction per batch. Each object is built with a single source row and then loaded
' by the matching Load method. The list sets the assignment date, worker and location before
' loading, and the batch methods later read the loaded values.
Imports System.ComponentModel

''' <summary>
''' Holds one job row. The constructor used decides which of the two source fields is set, and only
''' the Load method that reads that field avoids a null reference.
''' </summary>
Public Class JobAllotment
    Public SourceDataRowView As System.Data.DataRowView
    Public SourceDataRow As DataRow
    Public Sub New(ByVal SrcDataRow As System.Data.DataRowView)
        SourceDataRowView = SrcDataRow
    End Sub
    Public Sub New(ByVal SrcDataRow As System.Data.DataRow)
        SourceDataRow = SrcDataRow
    End Sub
    Public Property JobID As Integer
    Public Property VcNumber As String
    Public Property VcDate As Date
    Public Property CustomerName As String
    Public Property ItemName As String
    Public Property OQnt As Integer
    Public Property CurrentProcess As String
    Public Property AssignDate As Date
    Public Property WorkerDelDate As Date?
    Public Property duration As Integer
    Private _wages As Decimal
    ''' <summary>
    ''' Setting wages recomputes rate as wages per unit when qty is positive, so wages 500 with qty
    ''' 20 gives rate 25. When qty is zero, rate keeps its old value.
    ''' </summary>
    Public Property wages() As Decimal
        Get
            Return _wages
        End Get
        Set(ByVal value As Decimal)
            _wages = value
            If qty > 0 Then
                rate = _wages / qty
            End If

        End Set
    End Property
    Public Property rate As Decimal
    Public Property qty As Integer
    Public Property ProcessID As Integer
    Public Property WorkerID As Integer
    Public Property status As Single?
    Public Property CompletedDate As Date
    Public Property LocId As Integer
    ''' <summary>
    ''' AssignDate must be set before this runs, because the delivery date is derived from it.
    ''' </summary>
    Public Sub Load()
        JobID = SourceDataRowView("PkID")
        VcNumber = SourceDataRowView("VcNumber")
        VcDate = SourceDataRowView("VcDate")
        CustomerName = SourceDataRowView("CustomerName")
        ItemName = SourceDataRowView("ItemName")
        OQnt = SourceDataRowView("OQnt")
        CurrentProcess = SourceDataRowView("CurrentProcess")
        ProcessID = SourceDataRowView("CurrentPID")
        duration = SourceDataRowView("duration")
        ' wages is assigned before qty, so on a new object qty is still zero and the setter leaves
        ' rate alone. rate is then read from its own column.
        wages = SourceDataRowView("wages")
        rate = SourceDataRowView("rate")
        qty = SourceDataRowView("OQnt")
        ' Delivery date is AssignDate plus duration days, so a job assigned on the 10th with
        ' duration 3 is due on the 13th.
        WorkerDelDate = DateAdd(DateInterval.Day, duration, AssignDate)
    End Sub
    Public Sub LoadFromDataRow()
        ' Here the job key comes from VoucherLineID, while Load uses PkID, so JobID means
        ' different things depending on which path loaded the item.
        JobID = SourceDataRow("VoucherLineID")
        VcNumber = SourceDataRow("VcNumber")
        VcDate = SourceDataRow("VcDate")
        CustomerName = SourceDataRow("CustomerName")
        ' A null item name becomes an empty string. The other columns are converted as they are,
        ' and duration and WorkerDelDate are not set on this path.
        ItemName = If(IsDBNull(SourceDataRow("ItemName")), "", SourceDataRow("ItemName"))
        OQnt = SourceDataRow("OQnt")
        CurrentProcess = SourceDataRow("CurrentProcess")
        ProcessID = SourceDataRow("CurrentPID")
        wages = SourceDataRow("wages")
        rate = SourceDataRow("rate")
        qty = SourceDataRow("OQnt")
    End Sub

End Class

''' <summary>
''' isAlloted starts False and becomes True only after an allotment batch commits.
''' </summary>
Public Class JobAllotmentBL
    Inherits BindingList(Of JobAllotment)
    Public Sub New()
        MyBase.New()
        isAlloted = False
    End Sub
    Public Property isAlloted As Boolean
    Public Overloads Sub AddFromDataRowView(ByVal SrcDataRow As DataRowView, ByVal CurDate As Date, ByVal WorkerID As Integer)
        Dim TmpJobAllotment As New JobAllotment(SrcDataRow)
        TmpJobAllotment.AssignDate = CurDate
        TmpJobAllotment.WorkerID = WorkerID
        TmpJobAllotment.Load()
        Add(TmpJobAllotment)

    End Sub
    Public Sub AddBatchFromDataTable(ByRef DT As DataTable, ByVal CurDate As Date, ByVal WorkerID As Integer, ByVal LocId As Integer)
        ' Clear raises a reset ListChanged, so bound controls drop the old rows before the adds.
        Clear()
        For Each dr As DataRow In DT.Rows
            Dim TmpJobAllotment As New JobAllotment(dr)
            TmpJobAllotment.CompletedDate = CurDate
            TmpJobAllotment.WorkerID = WorkerID
            TmpJobAllotment.LocId = LocId
            ' CompletedDate, WorkerID and LocId are set before loading because LoadFromDataRow
            ' does not touch them.
            TmpJobAllotment.LoadFromDataRow()
            Add(TmpJobAllotment)
        Next
    End Sub
    Public Sub BulkAllotmentUpdateBatch(ByRef DB As gbData.gbDatabase)
        DB.BeginTransaction()
        Try
            ' All updates share one transaction. Any failure rolls back every row written so far
            ' and rethrows, which leaves isAlloted unchanged.
            For Each Jobj As JobAllotment In Items
                DB.VoucherItemProcessUpdateAllotment(Jobj.ProcessID, Jobj.WorkerID,
                                                     Jobj.wages, Jobj.rate, Jobj.AssignDate, Jobj.WorkerDelDate)
            Next
            DB.CommitTransaction()
        Catch
            DB.RollbackTransaction()
            Throw
        End Try
        isAlloted = True
    End Sub
    Public Sub BulkProcessFinish(ByRef DB As gbData.gbDatabase, ByVal LocID As Integer)
        DB.BeginTransaction()
        Try
            For Each jobj As JobAllotment In Items
                ' status is nullable. A Nothing status makes this comparison Nothing, which If
                ' treats as False, so only jobs whose status is exactly 1 are finished.
                If jobj.status = 1 Then
                    ' The LocID argument is used for every job in the batch, not each object's own
                    ' LocId.
                    DB.VoucherItemProcessUpdateFinish(jobj.ProcessID, jobj.rate, jobj.wages, jobj.CompletedDate, LocID)
                    DB.InvProcessColAllProcessCompletedByInvLineIdAutoDone(jobj.JobID)

                End If
            Next
            DB.CommitTransaction()
        Catch
            DB.RollbackTransaction()
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Scans the list linearly and matches on JobID, which holds PkID or VoucherLineID depending on
    ''' how the item was loaded.
    ''' </summary>
    Public Function isProcessExsits(ByVal JobID As Integer) As Boolean
        For Each jobj As JobAllotment In Items
            If jobj.JobID = JobID Then
                Return True
            End If
        Next
        Return False

    End Function
End Class
