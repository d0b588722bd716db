' Models one process step on a voucher line as a bindable, serializable business object that
' tracks its row state. The constructor sets defaults: Null state, no worker, UnderProcess status,
' location 1, category 1 and unpaid. Copy builds an unsaved duplicate that keeps the voucher,
' item, process, customer, quantity, pricing and display fields but resets the worker, status,
' most dates, payroll and paid flag. SendToDB records the current state, passes the object to the
' database layer and then raises SendToDBCompleted. MarkAsPaid also hands the object to the
' database layer.
Imports QUATATIX.bradeRix.Common.Common

<Serializable()> _
Public Class VoucherItemProcess
    Implements System.ComponentModel.INotifyPropertyChanged, igbBusinessObject

    Sub New()
        Stat = RowState.Null
        workerId = 0
        status = [ProcessStatusEnum].UnderProcess
        remark = ""
        AssignDate = Nothing
        WorkerDelDate = Nothing
        CompletedDate = Nothing
        DelDate = Nothing
        LocId = 1
        ' New leaves PayrollID with no value, whereas Copy sets it to 0.
        PayrollID = Nothing
        WrkCat = 1
        isPaid = YesNoEnum.No
    End Sub

    Public Function Copy() As VoucherItemProcess
        Dim itm As New VoucherItemProcess
        With itm
            ' Stat Null and id 0 mean the copy carries no identity from the source row.
            .Stat = RowState.Null
            .id = 0
            .VoucherID = VoucherID
            .VoucherLineID = VoucherLineID
            .ItemID = ItemID
            .ProcessId = ProcessId
            .workerId = 0
            .CustomerID = CustomerID
            .Qty = Qty
            .Rate = Rate
            .wages = wages
            .status = [ProcessStatusEnum].UnderProcess
            .remark = remark
            .AssignDate = Nothing
            .WorkerDelDate = Nothing
            .CompletedDate = Nothing
            ' DelDate is the only date taken from the source. AssignDate, WorkerDelDate and
            ' CompletedDate start empty, as in New.
            .DelDate = DelDate
            .LocId = 1
            .PayrollID = 0
            .WrkCat = WrkCat
            ' rating is not assigned, so the copy keeps Integer's default of 0 whatever the source
            ' rated.
            .Sr = Sr
            .isPaid = YesNoEnum.No
            .VCNumber = VCNumber
            .VcDate = VcDate
            .Customer = Customer
            .ItemName = ItemName
            .ProcessName = ProcessName
            .duration = duration
        End With
        Return itm
    End Function

    Public Property Stat As RowState
    Public Property id As Long
    Public Property VoucherID As Long
    Public Property VoucherLineID As Long
    Public Property ItemID As Integer
    Public Property ProcessId As Integer
    Public Property workerId As Integer
    Public Property CustomerID As Integer
    Public Property Qty As Integer
    Public Property Rate As Decimal
    Public Property wages As Decimal
    Public Property status As ProcessStatusEnum
    Public Property remark As String
    Public Property AssignDate As Date?
    Public Property WorkerDelDate As Date?
    Public Property CompletedDate As Date?
    Public Property DelDate As Date?
    Public Property LocId As Integer
    Public Property PayrollID As Long?
    Public Property WrkCat As Integer
    Public Property duration As Integer
    Public Property rating As Integer
    Public Property Sr As Integer

    Public Property isPaid As YesNoEnum

    Public Property VCNumber As String
    Public Property VcDate As Date
    Public Property ProcessName As String
    Public Property Customer As String
    Public Property ItemName As String

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Property PriviousStat As RowState Implements igbBusinessObject.PriviousStat

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.SendToDB
        ' The state is saved before the database call, so the event reports the state the object
        ' had when the save began. Me.id is read only after the call returns. If
        ' VoucherItemProcessToDB throws, SendToDBCompleted is not raised.
        PriviousStat = Stat
        Database.VoucherItemProcessToDB(Me)
        RaiseEvent SendToDBCompleted(Me.id, PriviousStat)
    End Sub

    Public Sub MarkAsPaid(ByRef Database As gbData.gbDatabase)
        ' Neither isPaid nor Stat is changed here. The object is only passed to the database
        ' routine.
        Database.VoucherItemProcessMarkAsPaid(Me)
    End Sub

    Public Event SendToDBCompleted(ID As Long, PreviousState As RowState) Implements igbBusinessObject.SendToDBCompleted
    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Load
    End Sub

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase, ByRef MasterUID As MasterUIDEnum) Implements igbBusinessObject.SendToDB
    End Sub

    Public Sub Delete(ByRef DB As gbData.gbDatabase) Implements igbBusinessObject.Delete
    End Sub

End Class
