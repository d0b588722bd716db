''' <summary>
''' Collects dashboard counts for service order items, deliveries, trials and worker hand-offs by
''' running one scalar SQLite query per public counter against the database of the company passed
''' in. A caller sets GenMethod, Date1 and, where needed, Date2, then calls GenData, which picks
''' GenPeriodic or GenDateWise; each routine fills every public counter in place, so the fields hold
''' the last run's values and read zero before the first run. Both routines handle each counter the
''' same way: build a command on DB.dbConnection, bind dates formatted by DB.SqliteDateFormat, run
''' ExecuteScalar, dispose the command, and store 0 when the result is DBNull.
''' </summary>
Public Class Highlights
    ''' <summary>
    ''' Chooses the date filter GenData applies: DateWise matches the single day equal to Date1, and
    ''' Periodic matches the inclusive range Date1 to Date2.
    ''' </summary>
    Enum StatMethod
        DateWise
        Periodic
    End Enum

    ''' <summary>
    ''' Quantity totals of service items, as sums of OQnt: booked, due for delivery, and the due
    ''' ones split by isCompleted 2 and 1. Rows with any other isCompleted value fall in neither
    ''' split, so the two parts need not add up to TotDel.
    ''' </summary>
    Public NewBookings As Integer
    Public TotDel As Integer
    Public DelReady As Integer
    Public DelNotReady As Integer

    ''' <summary>
    ''' Trial figures are row counts from count(*) rather than quantity sums, so an item line counts
    ''' once whatever its quantity. The splits use TrialDone values 2 and 1, and rows with other
    ''' values appear only in the total.
    ''' </summary>
    Public TotalTrials As Integer
    Public TrialsDone As Integer
    Public TrialsNotDone As Integer

    ''' <summary>
    ''' Worker delivery totals sum VoucherItemProcess.Qty by WorkerDelDate, split by status 2 and 1.
    ''' WrlDelNotRecv is spelled as it stands and both generators assign it.
    ''' </summary>
    Public TotalWorkDel As Integer
    Public WrkDelRecv As Integer
    Public WrlDelNotRecv As Integer

    ''' <summary>
    ''' Backlog figures: ItemReadyNotDel and itemWaiting look back two months from Date1 in both
    ''' modes, while ItemNotAlloted follows the mode's own date filter on VoucherDate.
    ''' </summary>
    Public ItemReadyNotDel As Integer
    Public ItemNotAlloted As Integer
    Public itemWaiting As Integer

    ''' <summary>
    ''' Defaults to DateWise, so a caller that only sets Date1 gets single-day figures.
    ''' </summary>
    Public Property GenMethod As StatMethod = StatMethod.DateWise


    ''' <summary>
    ''' Taken from the company once, in the constructor. Assigning ActComp afterwards does not
    ''' change DB, and every query uses DB for its connection and its date formatting.
    ''' </summary>
    Property DB As gbData.gbDatabase
    Property ActComp As ActvieCompany
    ''' <summary>
    ''' Date1 is the single day in DateWise mode and the range start in Periodic mode. Date2 is the
    ''' range end and, in DateWise mode, only bounds the ready-but-not-delivered query. Set both
    ''' before calling GenData.
    ''' </summary>
    Property Date1 As Date
    Property Date2 As Date
    ''' <summary>
    ''' Only stores the company and its database; no query runs until GenData is called.
    ''' </summary>
    Public Sub New(ByRef ac As ActvieCompany)
        ActComp = ac
        DB = ac.Database

    End Sub
    ''' <summary>
    ''' Refreshes every public counter from the current GenMethod, Date1 and Date2. Call it again
    ''' after changing any of these, because the fields are not updated otherwise.
    ''' </summary>
    Public Sub GenData()
        Select Case GenMethod
            Case StatMethod.Periodic
                GenPeriodic()
            Case StatMethod.DateWise
                GenDateWise()
        End Select
    End Sub



    ''' <summary>
    ''' Fills each counter over Date1 to Date2 with both ends included, since SQL between is
    ''' inclusive. The two backlog queries are the exception and start two months before Date1.
    ''' </summary>
    Private Sub GenPeriodic()
        'New Bookings
        Dim nbQry As New SQLite.SQLiteCommand("select  sum(VoucherItem.OQnt) from VoucherItem where VoucherItem.isService=1 and VoucherItem.VoucherDate between @Date1 and  @Date2", DB.dbConnection)
        ' Dates are bound as text from DB.SqliteDateFormat, so the comparison with VoucherDate is
        ' made on stored text and relies on both sides using the same format.
        nbQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        nbQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        ' A sum over no matching rows yields NULL, which arrives as DBNull; the If below turns
        ' that into 0 before it is assigned to the Integer field.
        Dim nbQryResult As Object = nbQry.ExecuteScalar
        nbQry.Dispose()
        NewBookings = If(IsDBNull(nbQryResult), 0, nbQryResult)

        'Delivery Target
        Dim dtQry As New SQLite.SQLiteCommand("select  sum(VoucherItem.OQnt) from VoucherItem left join Voucher on VoucherItem.VoucherId=Voucher.PkID where VoucherItem.isService=1 and Voucher.DeliveryDate between @Date1 and  @Date2", DB.dbConnection)
        ' The left join keeps item rows that have no matching Voucher, but their DeliveryDate is
        ' NULL. The between filter then drops them, so only items with a voucher are summed.
        dtQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        dtQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim dtQryResult As Object = dtQry.ExecuteScalar
        dtQry.Dispose()
        TotDel = If(IsDBNull(dtQryResult), 0, dtQryResult)

        'Delivery Ready
        Dim drQry As New SQLite.SQLiteCommand("select  sum(VoucherItem.OQnt) from VoucherItem left join Voucher on VoucherItem.VoucherId=Voucher.PkID where VoucherItem.isService=1 and VoucherItem.isCompleted=2 and Voucher.DeliveryDate between @Date1 and  @Date2", DB.dbConnection)
        drQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        drQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim drQryResult As Object = drQry.ExecuteScalar
        drQry.Dispose()
        DelReady = If(IsDBNull(drQryResult), 0, drQryResult)

        'Delivery Not Ready
        Dim dnrQry As New SQLite.SQLiteCommand("select  sum(VoucherItem.OQnt) from VoucherItem left join Voucher on VoucherItem.VoucherId=Voucher.PkID where VoucherItem.isService=1 and VoucherItem.isCompleted=1 and Voucher.DeliveryDate between @Date1 and  @Date2", DB.dbConnection)
        dnrQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        dnrQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim dnrQryResult As Object = dnrQry.ExecuteScalar
        dnrQry.Dispose()
        DelNotReady = If(IsDBNull(dnrQryResult), 0, dnrQryResult)


        'Trial Target
        Dim trQry As New SQLite.SQLiteCommand("select  count(*) from VoucherItem where VoucherItem.isService=1 and VoucherItem.TrialDate between @Date1 and  @Date2", DB.dbConnection)
        ' count(*) returns 0 rather than NULL when nothing matches, so the DBNull branch below is
        ' never taken for trial counts.
        trQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        trQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim trQryResult As Object = trQry.ExecuteScalar
        trQry.Dispose()
        TotalTrials = If(IsDBNull(trQryResult), 0, trQryResult)

        'Trial Done
        Dim tdQry As New SQLite.SQLiteCommand("select  count(*) from VoucherItem where VoucherItem.isService=1 and VoucherItem.TrialDone=2 and VoucherItem.TrialDate between @Date1 and  @Date2", DB.dbConnection)
        tdQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        tdQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim tdQryResult As Object = tdQry.ExecuteScalar
        tdQry.Dispose()
        TrialsNotDone = If(IsDBNull(tdQryResult), 0, tdQryResult)


        'Trial Done
        Dim dtrQry As New SQLite.SQLiteCommand("select  count(*) from VoucherItem where VoucherItem.isService=1 and VoucherItem.TrialDone=1 and VoucherItem.TrialDate between @Date1 and  @Date2", DB.dbConnection)
        dtrQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        dtrQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim dtrQryResult As Object = dtrQry.ExecuteScalar
        dtrQry.Dispose()
        TrialsDone = If(IsDBNull(dtrQryResult), 0, dtrQryResult)

        'Worker Delivery

        'Worker Total Delivery
        Dim wdQry As New SQLite.SQLiteCommand("select  sum(Qty) from VoucherItemProcess where VoucherItemProcess.WorkerDelDate between @Date1 and  @Date2", DB.dbConnection)
        ' Sums VoucherItemProcess rows directly with no isService filter, so every process row
        ' whose WorkerDelDate falls in range is included.
        wdQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        wdQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim wdQryResult As Object = wdQry.ExecuteScalar
        wdQry.Dispose()
        TotalWorkDel = If(IsDBNull(wdQryResult), 0, wdQryResult)
        'Work Delivery Not Recv
        Dim wdnrQry As New SQLite.SQLiteCommand("select  sum(Qty) from VoucherItemProcess where  VoucherItemProcess.status=1 and VoucherItemProcess.WorkerDelDate between @Date1 and  @Date2", DB.dbConnection)
        ' Rows with a status other than 1 or 2 are counted in TotalWorkDel but in neither of the
        ' two status splits.
        wdnrQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        wdnrQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim wdnrQryResult As Object = wdnrQry.ExecuteScalar
        wdnrQry.Dispose()
        WrlDelNotRecv = If(IsDBNull(wdnrQryResult), 0, wdnrQryResult)

        'Work Delivery  Recv
        Dim wdrQry As New SQLite.SQLiteCommand("select  sum(Qty) from VoucherItemProcess where  VoucherItemProcess.status=2 and VoucherItemProcess.WorkerDelDate between @Date1 and  @Date2", DB.dbConnection)
        wdrQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        wdrQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim wdrQryResult As Object = wdrQry.ExecuteScalar
        wdrQry.Dispose()
        WrkDelRecv = If(IsDBNull(wdrQryResult), 0, wdrQryResult)

        'Item Ready but NOT Delivered
        Dim irndQry As New SQLite.SQLiteCommand("select sum(VoucherItem.OQnt) from VoucherItem left join Voucher on VoucherItem.VoucherId=Voucher.PkID where VoucherItem.isService=1 and VoucherItem.isCompleted=2 and VoucherItem.isDelivered=1 and Voucher.DeliveryDate between @Date1 and  @Date2 ", DB.dbConnection)
        ' The window starts two months before Date1 and ends at Date2. AddMonths keeps the day of
        ' the month where it can and otherwise clamps to that month's last day. For example, Date1
        ' = 30 April gives a start of 28 or 29 February, depending on the leap year.
        irndQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1.AddMonths(-2))
        irndQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim irndQryResult As Object = irndQry.ExecuteScalar
        irndQry.Dispose()
        ItemReadyNotDel = If(IsDBNull(irndQryResult), 0, irndQryResult)

        'item Not Alloted
        Dim IcNallQry As New SQLite.SQLiteCommand("select sum(VoucherItem.OQnt) from VoucherItem left join RunningProcess on VoucherItem.PkID = RunningProcess.VoucherLineID  where RunningProcess.workerId=0 and VoucherItem.VoucherDate between @Date1 and  @Date2", DB.dbConnection)
        ' Joined on RunningProcess.VoucherLineID. The workerId=0 test discards items with no
        ' RunningProcess row, because workerId would be NULL for them, and an item with several
        ' matching rows is summed once per row.
        IcNallQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1)
        IcNallQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim IcNallQryResult As Object = IcNallQry.ExecuteScalar
        IcNallQry.Dispose()
        ItemNotAlloted = If(IsDBNull(IcNallQryResult), 0, IcNallQryResult)


        'Items Waiting
        Dim iwQry As New SQLite.SQLiteCommand("select sum(VoucherItem.OQnt) from VoucherItem left join RunningProcess on VoucherItem.PkID = RunningProcess.VoucherLineID  where RunningProcess.workerId=0 and VoucherItem.VoucherDate between @FyStartDate and @CurrentDate", DB.dbConnection)
        ' Despite the parameter names, the window runs from two months before Date1 up to Date1
        ' itself and ignores Date2. For example, Date1 = 15 June covers 15 April through 15 June
        ' inclusive.
        iwQry.Parameters.Add("FyStartDate", DbType.String).Value = DB.SqliteDateFormat(Date1.AddMonths(-2))
        iwQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim iwQryResult As Object = iwQry.ExecuteScalar
        iwQry.Dispose()
        itemWaiting = If(IsDBNull(iwQryResult), 0, iwQryResult)

    End Sub

    ''' <summary>
    ''' Computes the same counters as GenPeriodic, but each date test is an equality with Date1, so
    ''' only rows dated exactly that day count. The ready-not-delivered and waiting queries keep
    ''' their two-month windows.
    ''' </summary>
    Private Sub GenDateWise()
        'New Bookings
        Dim nbQry As New SQLite.SQLiteCommand("select  sum(VoucherItem.OQnt) from VoucherItem where VoucherItem.isService=1 and VoucherItem.VoucherDate=@CurrentDate", DB.dbConnection)
        ' Only Date1 is bound here; Date2 plays no part in this query.
        nbQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim nbQryResult As Object = nbQry.ExecuteScalar
        nbQry.Dispose()
        NewBookings = If(IsDBNull(nbQryResult), 0, nbQryResult)

        'Delivery Target
        Dim dtQry As New SQLite.SQLiteCommand("select  sum(VoucherItem.OQnt) from VoucherItem left join Voucher on VoucherItem.VoucherId=Voucher.PkID where VoucherItem.isService=1 and Voucher.DeliveryDate=@CurrentDate", DB.dbConnection)
        dtQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim dtQryResult As Object = dtQry.ExecuteScalar
        dtQry.Dispose()
        TotDel = If(IsDBNull(dtQryResult), 0, dtQryResult)

        'Delivery Ready
        Dim drQry As New SQLite.SQLiteCommand("select  sum(VoucherItem.OQnt) from VoucherItem left join Voucher on VoucherItem.VoucherId=Voucher.PkID where VoucherItem.isService=1 and VoucherItem.isCompleted=2 and Voucher.DeliveryDate=@CurrentDate", DB.dbConnection)
        drQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim drQryResult As Object = drQry.ExecuteScalar
        drQry.Dispose()
        DelReady = If(IsDBNull(drQryResult), 0, drQryResult)

        'Delivery Not Ready
        Dim dnrQry As New SQLite.SQLiteCommand("select  sum(VoucherItem.OQnt) from VoucherItem left join Voucher on VoucherItem.VoucherId=Voucher.PkID where VoucherItem.isService=1 and VoucherItem.isCompleted=1 and Voucher.DeliveryDate=@CurrentDate", DB.dbConnection)
        dnrQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim dnrQryResult As Object = dnrQry.ExecuteScalar
        dnrQry.Dispose()
        DelNotReady = If(IsDBNull(dnrQryResult), 0, dnrQryResult)


        'Trial Target
        Dim trQry As New SQLite.SQLiteCommand("select  count(*) from VoucherItem where VoucherItem.isService=1 and VoucherItem.TrialDate=@CurrentDate", DB.dbConnection)
        trQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim trQryResult As Object = trQry.ExecuteScalar
        trQry.Dispose()
        TotalTrials = If(IsDBNull(trQryResult), 0, trQryResult)

        'Trial Done
        Dim tdQry As New SQLite.SQLiteCommand("select  count(*) from VoucherItem where VoucherItem.isService=1 and VoucherItem.TrialDone=2 and VoucherItem.TrialDate=@CurrentDate", DB.dbConnection)
        tdQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim tdQryResult As Object = tdQry.ExecuteScalar
        tdQry.Dispose()
        TrialsNotDone = If(IsDBNull(tdQryResult), 0, tdQryResult)


        'Trial Done
        Dim dtrQry As New SQLite.SQLiteCommand("select  count(*) from VoucherItem where VoucherItem.isService=1 and VoucherItem.TrialDone=1 and VoucherItem.TrialDate=@CurrentDate", DB.dbConnection)
        dtrQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim dtrQryResult As Object = dtrQry.ExecuteScalar
        dtrQry.Dispose()
        TrialsDone = If(IsDBNull(dtrQryResult), 0, dtrQryResult)

        'Worker Delivery

        'Worker Total Delivery
        Dim wdQry As New SQLite.SQLiteCommand("select  sum(Qty) from VoucherItemProcess where VoucherItemProcess.WorkerDelDate=@CurrentDate", DB.dbConnection)
        wdQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim wdQryResult As Object = wdQry.ExecuteScalar
        wdQry.Dispose()
        TotalWorkDel = If(IsDBNull(wdQryResult), 0, wdQryResult)
        'Work Delivery Not Recv
        Dim wdnrQry As New SQLite.SQLiteCommand("select  sum(Qty) from VoucherItemProcess where  VoucherItemProcess.status=1 and VoucherItemProcess.WorkerDelDate=@CurrentDate", DB.dbConnection)
        wdnrQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim wdnrQryResult As Object = wdnrQry.ExecuteScalar
        wdnrQry.Dispose()
        WrlDelNotRecv = If(IsDBNull(wdnrQryResult), 0, wdnrQryResult)

        'Work Delivery  Recv
        Dim wdrQry As New SQLite.SQLiteCommand("select  sum(Qty) from VoucherItemProcess where  VoucherItemProcess.status=2 and VoucherItemProcess.WorkerDelDate=@CurrentDate", DB.dbConnection)
        wdrQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim wdrQryResult As Object = wdrQry.ExecuteScalar
        wdrQry.Dispose()
        WrkDelRecv = If(IsDBNull(wdrQryResult), 0, wdrQryResult)

        'Item Ready but NOT Delivered
        Dim irndQry As New SQLite.SQLiteCommand("select sum(VoucherItem.OQnt) from VoucherItem left join Voucher on VoucherItem.VoucherId=Voucher.PkID where VoucherItem.isService=1 and VoucherItem.isCompleted=2 and VoucherItem.isDelivered=1 and Voucher.DeliveryDate between @Date1 and  @Date2", DB.dbConnection)
        ' Identical to the periodic version, so in DateWise mode this counter still depends on
        ' Date2. If Date2 lies earlier than two months before Date1, the range is empty and the
        ' result is 0.
        irndQry.Parameters.Add("Date1", DbType.String).Value = DB.SqliteDateFormat(Date1.AddMonths(-2))
        irndQry.Parameters.Add("Date2", DbType.String).Value = DB.SqliteDateFormat(Date2)
        Dim irndQryResult As Object = irndQry.ExecuteScalar
        irndQry.Dispose()
        ItemReadyNotDel = If(IsDBNull(irndQryResult), 0, irndQryResult)

        'item Not Alloted
        Dim IcNallQry As New SQLite.SQLiteCommand("select sum(VoucherItem.OQnt) from VoucherItem left join RunningProcess on VoucherItem.PkID = RunningProcess.VoucherLineID  where RunningProcess.workerId=0 and VoucherItem.VoucherDate=@CurrentDate", DB.dbConnection)
        ' Unlike the waiting query below, this counts only unallotted items booked on Date1
        ' itself.
        IcNallQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim IcNallQryResult As Object = IcNallQry.ExecuteScalar
        IcNallQry.Dispose()
        ItemNotAlloted = If(IsDBNull(IcNallQryResult), 0, IcNallQryResult)


        'Items Waiting
        Dim iwQry As New SQLite.SQLiteCommand("select sum(VoucherItem.OQnt) from VoucherItem left join RunningProcess on VoucherItem.PkID = RunningProcess.VoucherLineID  where RunningProcess.workerId=0 and VoucherItem.VoucherDate between @FyStartDate and @CurrentDate", DB.dbConnection)
        iwQry.Parameters.Add("FyStartDate", DbType.String).Value = DB.SqliteDateFormat(Date1.AddMonths(-2))
        ' This figure comes out the same in both modes for the same Date1.
        iwQry.Parameters.Add("CurrentDate", DbType.String).Value = DB.SqliteDateFormat(Date1)
        Dim iwQryResult As Object = iwQry.ExecuteScalar
        iwQry.Dispose()
        itemWaiting = If(IsDBNull(iwQryResult), 0, iwQryResult)

    End Sub

End Class
