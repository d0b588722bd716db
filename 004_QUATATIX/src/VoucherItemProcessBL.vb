' Keeps a bindable list of process records for voucher lines and fills it from database rows in
' three ways. The shared Fill taking a DataTable copies rows that carry customer, process and item
' names into a given list. The shared Fill taking a VoucherItem rebuilds that item's process
' collection from its master process rows as new, unpaid entries. The instance Load taking rows
' appends records read from the process table with a chosen row state. CopyToBl appends copies of
' each entry to another list.
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common
Imports QUATATIX.bradeRix.Common.Common
Imports QUATATIX.bradeRix

Public Class VoucherItemProcessBL
    Inherits BindingList(Of VoucherItemProcess)
    Implements iGbBusinessObjectBL

    ''' <summary>
    ''' Appends rather than replaces, so entries already in ProcessBl stay; each added entry is the
    ''' result of p.Copy.
    ''' </summary>
    Public Sub CopyToBl(ByRef ProcessBl As VoucherItemProcessBL)
        For Each p As VoucherItemProcess In Me
            ProcessBl.Add(p.Copy)
        Next
    End Sub
    Public Sub Load(ParentID As Integer, ByRef Database As gbDatabase) Implements iGbBusinessObjectBL.Load
        Dim DT As DataTable = Database.VoucherItemProcessByVoucherLineID(ParentID, -1)
    End Sub
    ''' <summary>
    ''' Appends to VIP_BL without clearing it. The columns read here, such as A_AccId, Customer,
    ''' ProcessName and ItemName, differ from those the row-array Load reads.
    ''' </summary>
    Public Shared Sub Fill(ByRef DT As DataTable, ByRef VIP_BL As VoucherItemProcessBL)
        For Each r As DataRow In DT.Rows
            Dim P As New VoucherItemProcess
            P.id = r("id")
            P.VoucherLineID = r("VoucherLineID")
            P.VCNumber = r("VCNumber")
            P.CustomerID = r("A_AccId")
            P.VcDate = r("VcDate")
            P.ProcessId = r("ProcessId")
            P.ProcessName = r("ProcessName")
            P.Customer = r("Customer")
            ' A null date becomes Nothing because DBNull cannot be assigned to a date; the dates are
            ' stored as text.
            P.AssignDate = If(IsDBNull(r("AssignDate")), Nothing, CType(CDate(r("AssignDate")), Date?))
            P.CompletedDate = If(IsDBNull(r("CompletedDate")), Nothing, CType(CDate(r("CompletedDate")), Date?))
            P.isPaid = r("isPaid")
            P.Qty = r("qty")
            P.wages = r("wages")
            P.ItemID = r("ItemId")
            P.ItemName = r("ItemName")
            P.Rate = r("rate")
            VIP_BL.Add(P)

        Next
    End Sub
    ''' <summary>
    ''' Filll Process Collection of item from master itemprocess Table To Sales Order Voucher.
    ''' </summary>
    ''' <param name="VI">Processs load will be be added to </param>
    ''' <param name="Database"></param>
    ''' <remarks></remarks>
    Public Shared Sub Fill(ByRef VI As VoucherItem, ByRef Database As gbDatabase)
        ' Clearing first means a repeat call for the same item drops any edits to its processes
        ' and rebuilds them from the master rows.
        VI.ProcessCol.Clear()
        Dim IPdt As DataTable = Database.itemProcessByItemID(VI.ItemId)
        For Each r As DataRow In IPdt.Rows
            Dim P As New VoucherItemProcess
            ' Each entry is marked Added so it counts as a new row, with no worker (0), worker
            ' category 1, location 1 and not paid.
            P.Stat = RowState.Added
            P.WrkCat = 1

            P.workerId = 0
            P.ItemID = VI.ItemId
            P.CustomerID = VI.CustId
            P.ProcessId = r("ProcessId")
            P.Rate = r("rate")
            P.Qty = VI.OQnt
            P.LocId = 1
            ' Wages are the master rate times the ordered quantity, so a rate of 12.5 and an OQnt
            ' of 4 give 50.
            P.wages = P.Rate * P.Qty
            P.duration = r("duration")
            P.Sr = r("sr")
            P.isPaid = YesNoEnum.No

            VI.ProcessCol.Add(P)
        Next
    End Sub

    ''' <summary>
    ''' Load from VoucherItemProcess Table.
    ''' </summary>
    ''' <param name="Rows"></param>
    ''' <param name="RowStat"></param>
    ''' <remarks></remarks>
    Public Sub Load(ByRef Rows() As DataRow, Optional ByVal RowStat As RowState = QUATATIX.bradeRix.Common.Common.RowState.UnModified) Implements iGbBusinessObjectBL.Load
        ' Every row gets the same RowStat, UnModified by default. The remark falls back to an
        ' empty string, and the dates and PayrollID fall back to Nothing when the column holds
        ' DBNull.
        For Each r As DataRow In Rows
            Dim Pocess As New VoucherItemProcess
            Pocess.Stat = RowStat
            Pocess.id = r("id")
            Pocess.VoucherID = r("VoucherID")
            Pocess.VoucherLineID = r("VoucherLineID")
            Pocess.ItemID = r("ItemID")
            Pocess.ProcessId = r("ProcessId")
            Pocess.workerId = r("workerId")
            Pocess.CustomerID = r("CustomerID")
            Pocess.Qty = r("Qty")
            Pocess.Rate = r("rate")
            Pocess.wages = r("wages")
            Pocess.status = r("status")
            Pocess.remark = IIf(IsDBNull(r("remark")), "", r("remark"))
            ' IIf evaluates both branches before choosing, so r("AssignDate") is read even when it
            ' is DBNull, and only the choice decides what is assigned.
            Pocess.AssignDate = IIf(IsDBNull(r("AssignDate")), Nothing, r("AssignDate"))
            Pocess.WorkerDelDate = IIf(IsDBNull(r("WorkerDelDate")), Nothing, r("WorkerDelDate"))
            Pocess.CompletedDate = IIf(IsDBNull(r("CompletedDate")), Nothing, r("CompletedDate"))
            Pocess.LocId = r("LocId")
            Pocess.PayrollID = IIf(IsDBNull(r("PayrollID")), Nothing, r("PayrollID"))
            Pocess.WrkCat = r("WrkCat")
            Pocess.duration = r("duration")
            Pocess.rating = r("rating")
            Pocess.Sr = r("sr")
            Pocess.isPaid = r("isPaid")
            Me.Add(Pocess)
        Next
    End Sub

    Public Function FindByID(PKID As Integer) As Object Implements iGbBusinessObjectBL.FindByID
        Return Nothing
    End Function

    Public Sub Load(ByRef Database As gbDatabase) Implements iGbBusinessObjectBL.Load
    End Sub

End Class
