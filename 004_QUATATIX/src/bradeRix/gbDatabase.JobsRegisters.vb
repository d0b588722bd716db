' Runs the SQLite reads and writes behind job tracking for voucher lines: each line's process
' rows, worker allotment, trial, completion and delivery flags, plus the sales and voucher
' registers and a receivables summary. Each method builds its SQL from an XML literal, binds named
' parameters and runs it on the shared dbConnection. Reads return DataTables, except one that
' hands back an open reader. Writes update VoucherItemProcess or VoucherItem rows by id, and every
' date goes through SqliteDateFormat as a string. The completion checks count rows in
' RunningProcess, a table or view that none of the updates here write directly.
Imports System.Data.SQLite
Imports QUATATIX.bradeRix.Common

Namespace bradeRix
Partial Public Class gbDatabase


    ''' <summary>
    ''' Fetches the service lines of the voucher whose number is VCNumber, each with customer, item,
    ''' unit, location and running-process details.
    ''' </summary>
    Public Sub VoucherItemSelectByInvoiceNumber(ByRef DtTable As DataTable, VCNumber As String)
        ' The ByRef table is replaced at once, so the caller gets an empty table even if the query
        ' then throws. A table the caller passed in is never filled.
        DtTable = New DataTable


        ' RunningProcess is left-joined, so a line with several running rows appears once per row,
        ' and a line with none appears once with null process columns. The filter on
        ' Voucher.VCNumber drops lines that have no voucher, even though that join is a left join.
        Dim sql = <c>
select Voucher.pkid as VcID,Voucher.VCNumber,Voucher.VcDate,Voucher.DeliveryDate,Voucher.priority,VoucherItem.TrialDate,VoucherItem.TrialDone,account.title as CustomerName,
item.title as ItemName,VoucherItem.OQnt,unit.title as UnitName,VoucherItem.isCompleted,VoucherItem.isDelivered,VoucherItem.DeliveredDate,
RunningProcess.CurrentProcess ,RunningProcess.CompletedDate,RunningProcess.AssignDate,
RunningProcess.CurrentWorker,RunningProcess.WorkerDelDate ,locations.title as FinalLocation,
VoucherItem.PkID ,RunningProcess.CurrentPID ,RunningProcess.duration,RunningProcess.wages,RunningProcess.rate,RunningProcess.workerId,
Voucher.A_AccID,VoucherItem.LineSr
from VoucherItem   
left join Voucher  on VoucherItem.VoucherId=Voucher.pkid
left join account on Voucher.A_AccID=account.pkid
left join item on VoucherItem.ItemId=item.pkid
left join unit on VoucherItem.unitId=unit.id
left join locations on VoucherItem.MsrBookID =locations.id
left join RunningProcess on VoucherItem.pkid=RunningProcess.VoucherLineID
where VoucherItem.isService=1  and Voucher.VCNumber=@VCNumber
                          </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)

        cmd.Parameters.Add("VCNumber", DbType.String).Value = VCNumber

        Dim sqlDs = New DataSet()
        ' The join can repeat VoucherItem.PkID. Loading through a DataSet with constraints off
        ' lets key information inferred from the reader skip the uniqueness check, which would
        ' otherwise raise a ConstraintException.
        sqlDs.EnforceConstraints = False
        ' With an empty table name, Load creates the result table in the DataSet. Rows arrive
        ' Unchanged because of OverwriteChanges, so a later adapter update sees no pending
        ' changes.
        sqlDs.Load(cmd.ExecuteReader(), LoadOption.OverwriteChanges, "")
        DtTable = sqlDs.Tables(0)

        cmd.Dispose()
    End Sub


    ''' <summary>
    ''' Loads one voucher line by PkID into the caller's table. DR is never reassigned, so the
    ''' caller must pass an existing table, and the rows merge with anything already in it. A line
    ''' with several RunningProcess rows yields several rows.
    ''' </summary>
    Public Sub VoucherItemSelectByPKID(id As Int64, ByRef DR As DataTable)
        Dim sql = <c>

Select voucher.pkid as VoucherID, voucher.VCNumber,voucher.VcDate, voucher.A_AccId,account.title as Customer,voucher.DeliveryDate,
user.title as user,item.title as Item,VoucherItem.OQnt,VoucherItem.oqnt,VoucherItem.iqnt,VoucherItem.isCompleted,VoucherItem.remark,VoucherItem.isDelivered,
VoucherItem.DeliveredDate, RunningProcess.CurrentProcess,VoucherItem.TrialDate,VoucherItem.TrialDone,VoucherItem.MsrBookID,VoucherItem.LineSr
 from VoucherItem
left join voucher   on  VoucherItem.VoucherId=voucher.pkid
left join account on voucher.A_AccId = account.pkid
left join user on voucher.UserID=user.id
left join item on VoucherItem.ItemId=item.pkid
left join RunningProcess on VoucherItem.PkID=RunningProcess.VoucherLineID
where VoucherItem.PkID=@PkID

                            </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("PkID", DbType.Int64).Value = id
        DR.Load(cmd.ExecuteReader())

        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Hands back a reader already moved onto the first row, so the caller can read columns
    ''' straight away and owns closing it.
    ''' </summary>
    Public Sub InvProcessCol_SelectByID(id As Int64, ByRef DataRdr As SQLiteDataReader)
        ' Reads one InvProcessCol row. accounts is joined twice: once through the invoice for the
        ' customer and once, aliased accountsWkr, for the worker.
        Dim sql = <c>

Select invoices.InvNumber,invoices.invDate,accounts.title as Customer,invoices.delDate,invoices.TrialDate,
users.title as user,items.title as Item,process.title as Process,accountsWkr.title as Worker ,
InvProcessCol.ProcessId,InvProcessCol.wages,
InvProcessCol.status,InvProcessCol.remark,InvProcessCol.AssignDate,InvProcessCol.WorkerDelDate,
InvProcessCol.CompletedDate,InvProcessCol.LocId,InvProcessCol.isPaid,InvProcessCol.isAlteration,
InvProcessCol.AlterationAsgnDate,InvProcessCol.AlterationCompDate,InvProcessCol.AlterationDelDate,
InvProcessCol.AlterationStatus,InvProcessCol.duration from InvProcessCol
left join vouchers as invoices  on  InvProcessCol.InvId=invoices.id
left join accounts on invoices.CustID = accounts.id
left join users on invoices.UserID=users.id
left join items on InvProcessCol.ItemId=items.id
left join process on InvProcessCol.ProcessId= process.id
left join accounts as accountsWkr on InvProcessCol.workerId=  accountsWkr.id
where InvProcessCol.id=@id

                            </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("id", DbType.Int64).Value = id
        DataRdr = cmd.ExecuteReader()
        ' The result of Read is discarded. If no row matches the id, the reader has no current row
        ' and any column access on it throws.
        DataRdr.Read()

        cmd.Dispose()
    End Sub

#Region "Vouchers"
    ''' <summary>
    ''' Returns the item lines of one voucher. taxId points at an account row, and that account's
    ''' TaxClassID supplies the tax class name, so a line with no tax account gets null tax columns.
    ''' </summary>
    Public Function VoucherItems_ByVoucherId(VoucherId As Integer) As DataTable
        Dim sql = <c>

select VoucherItem.PKID AS LineID,item.title as ItemName,VoucherItem.OQnt,unit.title as Unit,VoucherItem.price,VoucherItem.discRate ,
account.TaxClassID ,VoucherItem.remark,TaxClass.title as TaxName ,VoucherItem.taxrate,VoucherItem.SubAmount as TotalAmt
from VoucherItem
left join item on item.PkId=VoucherItem.ItemId
left join unit on unit.id=VoucherItem.unitid
left join account on account.pkid=VoucherItem.taxId
left join TaxClass on account.TaxClassID=TaxClass.id

where VoucherItem.VoucherId=@VoucherId
                            </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        ' The Integer id is bound as Int64. Widening cannot lose a value.
        cmd.Parameters.Add("VoucherId", DbType.Int64).Value = VoucherId

        Dim DT As DataTable = New DataTable()
        DT.Load(cmd.ExecuteReader())
        cmd.Dispose()

        Return DT
    End Function

    ''' <summary>
    ''' Returns the same rows and joins as VoucherItems_ByVoucherId without the remark column. It
    ''' reads VoucherItem, not a posting table.
    ''' </summary>
    Public Function VoucherPostings_ByVoucherId(VoucherId As Integer) As DataTable
        Dim sql = <c>

select VoucherItem.PKID AS LineID,item.title as ItemName,VoucherItem.OQnt,unit.title as Unit,VoucherItem.price,VoucherItem.discRate ,
account.TaxClassID ,TaxClass.title as TaxName ,VoucherItem.taxrate,VoucherItem.SubAmount as TotalAmt
from VoucherItem
left join item on item.PkId=VoucherItem.ItemId
left join unit on unit.id=VoucherItem.unitid
left join account on account.pkid=VoucherItem.taxId
left join TaxClass on account.TaxClassID=TaxClass.id

where VoucherItem.VoucherId=@VoucherId
                            </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("VoucherId", DbType.Int64).Value = VoucherId

        Dim DT As DataTable = New DataTable()
        DT.Load(cmd.ExecuteReader())
        cmd.Dispose()

        Return DT
    End Function

    ''' <summary>
    ''' Returns the measurement answers for every line of a voucher, with each question's title and
    ''' sr for ordering. The inner join leaves out answers whose question row no longer exists.
    ''' </summary>
    Public Function VoucherItemMsrByVoucherID(VoucherID As Integer) As DataTable
        Dim sql = <c>
Select VoucherItemMsr.VoucherID ,VoucherItemMsr.VoucherLineId ,VoucherItemMsr.answervalue as ans,msrfrmques.title as que,
msrfrmques.sr 
from VoucherItemMsr
inner  join msrfrmques on VoucherItemMsr.quesid=msrfrmques.id
where VoucherItemMsr.VoucherID=@VoucherID
                            </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)

        cmd.Parameters.Add("VoucherID", DbType.Int32).Value = VoucherID
        Dim da As SQLiteDataAdapter = New SQLiteDataAdapter(cmd)

        Dim DT As DataTable = New DataTable()
        da.Fill(DT)
        ' FillSchema runs after Fill, so it adds source column and key metadata to a table that
        ' already holds data and does not shape how the rows were loaded.
        da.FillSchema(DT, SchemaType.Source)

        Return DT
    End Function

    ''' <summary>
    ''' Lists the attachment paths of a voucher, keeping only those flagged print_in_report=1, with
    ''' the line each belongs to.
    ''' </summary>
    Public Function VoucherItemAttachmentByVoucherID(VoucherID As Integer) As DataTable
        Dim sql = <c>
Select path,VoucherLineId from VoucherItemAttachment where print_in_report=1 and VoucherID=@VoucherID
    </c>.Value

        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("VoucherID", DbType.Int64).Value = VoucherID

        Dim ds As DataSet = New DataSet()
        ds.EnforceConstraints = False
        ds.Load(cmd.ExecuteReader(), LoadOption.OverwriteChanges, "")
        cmd.Dispose()

        ' Copy returns a table owned by no DataSet, so a caller can add it to another DataSet. A
        ' table still owned by ds would be rejected.
        Return ds.Tables(0).Copy()
    End Function

#End Region


    ''' <summary>
    ''' Sets worker, wages, rate and the assign and worker-delivery dates on one VoucherItemProcess
    ''' row, found by its id. Status, completion date and location are left as they are. An id that
    ''' matches nothing updates nothing and raises no error.
    ''' </summary>
    Public Sub VoucherItemProcessUpdateAllotment(ProcessID As Integer, WorkerID As Integer, wages As Decimal, rate As Decimal,
                                            AssignDate As Date, WorkerDelDate As Date)

        Dim sql = <c>
UPDATE  VoucherItemProcess
set workerId=@workerId,wages=@wages,rate=@rate,AssignDate=@AssignDate,WorkerDelDate=@WorkerDelDate
where VoucherItemProcess.id=@id

                                </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("workerId", DbType.Int32).Value = WorkerID
        cmd.Parameters.Add("wages", DbType.Decimal).Value = wages
        cmd.Parameters.Add("rate", DbType.Decimal).Value = rate
        cmd.Parameters.Add("AssignDate", DbType.String).Value = SqliteDateFormat(AssignDate)
        cmd.Parameters.Add("WorkerDelDate", DbType.String).Value = SqliteDateFormat(WorkerDelDate)
        cmd.Parameters.Add("id", DbType.Int32).Value = ProcessID
        cmd.ExecuteNonQuery()

        cmd.Dispose()
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Records the finish of one VoucherItemProcess row: pay, completion date and location, and
    ''' status is set to the fixed value 2. Worker and assign dates are kept.
    ''' </summary>
    Public Sub VoucherItemProcessUpdateFinish(ProcessID As Integer, rate As Decimal, wages As Decimal,
                                            CompletedDate As Date, LocId As Integer)

        Dim sql = <c>
UPDATE  VoucherItemProcess
set wages=@wages,rate=@rate,CompletedDate=@CompletedDate, LocId=@LocId,status=2
where VoucherItemProcess.id=@id
                                </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)

        cmd.Parameters.Add("rate", DbType.Decimal).Value = rate
        cmd.Parameters.Add("wages", DbType.Decimal).Value = wages
        cmd.Parameters.Add("CompletedDate", DbType.String).Value = SqliteDateFormat(CompletedDate)
        cmd.Parameters.Add("id", DbType.Int32).Value = ProcessID
        cmd.Parameters.Add("LocId", DbType.Int32).Value = LocId
        cmd.ExecuteNonQuery()

        cmd.Dispose()
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Despite its name, this writes VoucherItemProcess and overwrites every editable column of the
    ''' row, including status and remark, so callers must pass current values for fields they do not
    ''' mean to change.
    ''' </summary>
    Public Sub InvProcessColUpdateById(id As Int64, wages As Double, rate As Double, WrkCat As Int32,
                                        workerId As Int32, AssignDate As Date?, WorkerDelDate As Date?, CompletedDate As Date?,
                                        LocId As Integer, isPaid As Single, status As Int32, remark As String)

        Dim sql = <c>
UPDATE  VoucherItemProcess
set WrkCat=@WrkCat,workerId=@workerId,wages=@wages,rate=@rate,status=@status,remark=@remark,
AssignDate=@AssignDate,WorkerDelDate=@WorkerDelDate,CompletedDate=@CompletedDate,
LocId=@LocId,isPaid=@isPaid

where VoucherItemProcess.id=@id

                            </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("id", DbType.Int64).Value = id
        cmd.Parameters.Add("WrkCat", DbType.Int32).Value = WrkCat
        cmd.Parameters.Add("workerId", DbType.Int32).Value = workerId
        ' wages and rate arrive as Double and are bound as Decimal, so the stored value is the
        ' Double converted to Decimal.
        cmd.Parameters.Add("wages", DbType.Decimal).Value = wages
        cmd.Parameters.Add("rate", DbType.Decimal).Value = rate
        cmd.Parameters.Add("status", DbType.Int32).Value = status
        cmd.Parameters.Add("remark", DbType.String).Value = remark
        ' Each date is nullable and goes through the Date? form of SqliteDateFormat, which decides
        ' what a missing date stores.
        cmd.Parameters.Add("AssignDate", DbType.String).Value = SqliteDateFormat(AssignDate)
        cmd.Parameters.Add("WorkerDelDate", DbType.String).Value = SqliteDateFormat(WorkerDelDate)
        cmd.Parameters.Add("CompletedDate", DbType.String).Value = SqliteDateFormat(CompletedDate)
        cmd.Parameters.Add("LocId", DbType.Int32).Value = LocId
        cmd.Parameters.Add("isPaid", DbType.Int32).Value = isPaid
        cmd.ExecuteNonQuery()

        cmd.Dispose()
        cmd = Nothing
    End Sub


    ''' <summary>
    ''' Returns True when RunningProcess holds no row for the line, which counts as all processes
    ''' done. For example, two rows give False and zero rows give True. count(*) comes back as a
    ''' 64-bit value and is narrowed to Integer here.
    ''' </summary>
    Public Function InvProcessColAllProcessCompletedByInvLineId(VoucherLineID As Integer) As Boolean
        Dim sql = <c>
Select count(*) from RunningProcess where VoucherLineID=@VoucherLineID
                            </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("VoucherLineID", DbType.Int32).Value = VoucherLineID
        Dim Cnt As Integer = cmd.ExecuteScalar()
        If Cnt = 0 Then
            cmd.Dispose()
            Return True
        Else
            cmd.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sets TrialDone to 1 on one voucher line by PkID. Other columns are untouched.
    ''' </summary>
    Public Sub VoucherItemMarkAsTrialDone(VoucherLineID As Integer)
        Dim sql As String = "update voucheritem set TrialDone=1 where PkID=@VoucherLineID"
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("VoucherLineID", DbType.Int32).Value = VoucherLineID
        cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Sets isDelivered to 2 and stores the delivery date, formatted by SqliteDateFormat, on one
    ''' voucher line.
    ''' </summary>
    Public Sub VoucherItemMarkAsDelivered(VoucherLineID As Integer, DeliveredDate As Date)
        Dim sql As String = "update voucheritem set isDelivered=2,DeliveredDate=@DeliveredDate where PkID=@VoucherLineID"
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("VoucherLineID", DbType.Int32).Value = VoucherLineID
        cmd.Parameters.Add("DeliveredDate", DbType.String).Value = SqliteDateFormat(DeliveredDate)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Sets isCompleted to 2 on one voucher line. This is the same update the auto-done check runs
    ''' when it finds no running process.
    ''' </summary>
    Public Sub VoucherItemMarkAsDome(VoucherLineID As Integer)
        Dim sql As String = "update voucheritem set isCompleted=2 where PkID=@VoucherLineID"
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("VoucherLineID", DbType.Int32).Value = VoucherLineID
        cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Makes the same RunningProcess count as InvProcessColAllProcessCompletedByInvLineId. When the
    ''' count is zero, it also sets isCompleted=2 on the line before returning True.
    ''' </summary>
    Public Function InvProcessColAllProcessCompletedByInvLineIdAutoDone(VoucherLineID As Integer) As Boolean
        Dim sql = <c>
Select count(*) from RunningProcess where VoucherLineID=@VoucherLineID
                            </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("VoucherLineID", DbType.Int32).Value = VoucherLineID
        Dim Cnt As Integer = cmd.ExecuteScalar()
        ' The count command is disposed before the branch so that cmd can be reused for the
        ' update.
        cmd.Dispose()
        If Cnt = 0 Then
            sql = "update voucheritem set isCompleted=2 where PkID=@VoucherLineID"
            cmd = New SQLiteCommand(sql, dbConnection)
            cmd.Parameters.Add("VoucherLineID", DbType.Int32).Value = VoucherLineID
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Overwrites the status, remark, delivery, trial and location columns of one VoucherItem row,
    ''' so every argument must carry the value to keep, not only the changed ones.
    ''' </summary>
    Public Sub invoiceitemsUpdateById(id As Integer, isCompleted As Integer, remark As String, isDelivered As Integer, DeliveredDate As Date?, TrialDate As Date?, TrialDone As Single, MsrBookID As Integer)
        Dim sql = <c>
                              Update VoucherItem set isCompleted=@isCompleted,remark=@remark,isDelivered=@isDelivered,DeliveredDate=@DeliveredDate,TrialDate=@TrialDate,TrialDone=@TrialDone,MsrBookID=@MsrBookID where PkID=@PkID
                          </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("PkID", DbType.Int64).Value = id
        cmd.Parameters.Add("isCompleted", DbType.Int32).Value = isCompleted
        cmd.Parameters.Add("isDelivered", DbType.Int32).Value = isDelivered
        cmd.Parameters.Add("remark", DbType.String).Value = remark
        cmd.Parameters.Add("DeliveredDate", DbType.String).Value = SqliteDateFormat(DeliveredDate)
        cmd.Parameters.Add("TrialDate", DbType.String).Value = SqliteDateFormat(TrialDate)
        cmd.Parameters.Add("TrialDone", DbType.Single).Value = TrialDone
        cmd.Parameters.Add("MsrBookID", DbType.Single).Value = MsrBookID


        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing
    End Sub


    ''' <summary>
    ''' Builds the header for one allotment: a job line joined to one of its process rows with
    ''' customer, worker, item, process and location titles.
    ''' </summary>
    Public Function AllotmentHeaders(JobID As Integer, ProcessID As Integer) As DataTable
        ' The filter on VoucherItemProcess.id makes a row appear only when ProcessID belongs to
        ' that JobID. A mismatched pair returns an empty table.
        Dim sql = <c>
        select VoucherItem.PkID as id , account.title as customer,VoucherItem.remark,wkr.title as worker,item.title as item, process.title as process,
 VoucherItemProcess.remark as ad_remark, locations.title as location, Voucher.VcNumber, Voucher.VcDate, VoucherItem.DeliveryDate,VoucherItem.LineSr,
VoucherItem.TrialDate,VoucherItemProcess.AssignDate,VoucherItemProcess.WorkerDelDate,VoucherItemProcess.WorkerDelDate,
VoucherItemProcess.Qty,VoucherItemProcess.Rate,VoucherItemProcess.wages
from VoucherItem 
left join Voucher on VoucherItem.VoucherId= Voucher.pkid
left join VoucherItemProcess on VoucherItem.PkID=VoucherItemProcess.VoucherLineID
left join account on Voucher.A_AccID = account.pkid
left join account as wkr on VoucherItemProcess.workerId=wkr.pkid
left join item on VoucherItem.ItemId= item.pkid
left join locations on VoucherItemProcess.LocId=locations.id
left join process  on VoucherItemProcess.ProcessId = process.PkID
where VoucherItem.PkID=@JobID and VoucherItemProcess.id=@ProcessID
                                </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("JobID", DbType.Int32).Value = JobID
        cmd.Parameters.Add("ProcessID", DbType.Int32).Value = ProcessID
        Dim sqlDs = New DataSet()
        sqlDs.EnforceConstraints = False
        sqlDs.Load(cmd.ExecuteReader(), LoadOption.OverwriteChanges, "")
        cmd.Dispose()
        Return sqlDs.Tables(0)
    End Function

    ''' <summary>
    ''' Lists the measurement answers of one job line. Unlike VoucherItemMsrByVoucherID, this uses a
    ''' left join, so an answer whose question is gone still appears with a null question.
    ''' </summary>
    Public Function AllotmentMeasurements(JobID As Integer) As DataTable
        Dim sql = <c>
 select VoucherItemMsr.VoucherLineId as jobid, msrfrmques.title as question,VoucherItemMsr.answervalue as ans from VoucherItemMsr
left join msrfrmques on VoucherItemMsr.quesid=msrfrmques.id
where VoucherLineId=@JobID
              </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("JobID", DbType.Int32).Value = JobID

        Dim DT As DataTable = New DataTable()
        DT.Load(cmd.ExecuteReader())
        cmd.Dispose()

        Return DT
    End Function

    ''' <summary>
    ''' Lists the attachments of one job line that are flagged print_in_report=1, with their remarks
    ''' and paths.
    ''' </summary>
    Public Function AllotmentAttachments(JobID As Integer) As DataTable
        Dim sql = <c>
 select VoucherItemAttachment.VoucherLineId as jobid ,VoucherItemAttachment.remark,
 VoucherItemAttachment.path from VoucherItemAttachment
where VoucherItemAttachment.VoucherLineId=@JobID and print_in_report=1
              </c>.Value
        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("JobID", DbType.Int32).Value = JobID

        Dim DT As DataTable = New DataTable()
        DT.Load(cmd.ExecuteReader())
        cmd.Dispose()

        Return DT
    End Function



 
    ''' <summary>
    ''' Lists sale invoices in the company's active financial year whose date lies between date1 and
    ''' date2. BETWEEN includes both ends. c is passed ByRef but only its ActiveFyID is read.
    ''' </summary>
    Public Function InvoicesSelectRptSalesRegister(ByVal date1 As Date, ByVal date2 As Date, ByRef c As company) As DataTable
        Dim sql As String = <c>
                                Select voucher.pkid, voucher.VcDate, voucher.VCNumber,account.title as Customer,
voucher.DeliveryDate,voucher.SubTotal,voucher.TaxAmount,voucher.roundedOff,voucher.gtotal,voucher.JobStatus  from voucher 
left join account on account.pkid=voucher.A_AccID
 where voucher.FyID=@FyID and voucher.VcType=@VcType and voucher.VcDate between @date1 and @date2

</c>.Value


        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("date1", DbType.String).Value = SqliteDateFormat(date1)
        cmd.Parameters.Add("date2", DbType.String).Value = SqliteDateFormat(date2)
        cmd.Parameters.Add("VcType", DbType.Int32).Value = VoucherEnum.SaleInvoice
        cmd.Parameters.Add("FyID", DbType.Int32).Value = c.ActiveFyID

        Dim DT As New DataTable
        Dim da As New SQLiteDataAdapter(cmd)

        da.Fill(DT)
        cmd.Dispose()

        Return DT
    End Function

    ''' <summary>
    ''' VcType 0 selects vouchers of every type. Any other value keeps only that type; for example,
    ''' VcType 5 returns only type-5 vouchers in the year and date range. Both queries sort by date
    ''' and then by number.
    ''' </summary>
    Public Function VoucherRegisterRpt(ByVal date1 As Date, ByVal date2 As Date, ByRef c As company, ByVal VcType As Integer) As DataTable
        Dim sql As String
        If VcType = 0 Then
            sql = <c>
                                Select voucher.pkid, voucher.VcDate, voucher.VCNumber,account.title as Particulars,
VoucherType.title as Voucher,voucher.VcType,voucher.gtotal from voucher 
left join account on account.pkid=voucher.A_AccID
left join VoucherType on VoucherType.id=voucher.VcType
 where  voucher.VcDate between @date1 and @date2 and voucher.FyID=@FyID  order by  voucher.VcDate, voucher.VCNumber asc

</c>.Value
        Else
            sql = <c>
                                Select voucher.pkid, voucher.VcDate, voucher.VCNumber,account.title as Particulars,
VoucherType.title as Voucher,voucher.VcType,voucher.gtotal from voucher 
left join account on account.pkid=voucher.A_AccID
left join VoucherType on VoucherType.id=voucher.VcType
 where voucher.VcType=@VcType  and  voucher.VcDate between @date1 and @date2 and voucher.FyID=@FyID order by  voucher.VcDate, voucher.VCNumber asc

</c>.Value
        End If


        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("date1", DbType.String).Value = SqliteDateFormat(date1)
        cmd.Parameters.Add("date2", DbType.String).Value = SqliteDateFormat(date2)
        ' The VcType parameter is bound even for the query without @VcType. An unused named
        ' parameter is simply ignored.
        cmd.Parameters.Add("VcType", DbType.Int32).Value = VcType
        cmd.Parameters.Add("FyID", DbType.Int32).Value = c.ActiveFyID

        Dim WpDT As New DataTable
        Dim da As New SQLiteDataAdapter(cmd)

        da.Fill(WpDT)
        cmd.Dispose()

        Return WpDT
    End Function


    ''' <summary>
    ''' Sums VoucherPosting.amount per account for accounts with acctype 16 over the date range. For
    ''' example, postings of 500 and -200 on one account give an Amount of 300. The filter on
    ''' account.acctype drops postings with no matching account, and no financial-year filter
    ''' applies, so only the two dates bound the total.
    ''' </summary>
    Public Function ReceivablesAsOn(StartDate As Date, EndDate As Date) As DataTable
        Dim sql As String = <c>select account.pkid,account.code, account.title as Particular,account.mobile,account.email,sum(VoucherPosting.amount) as Amount
 from VoucherPosting 
left join account on VoucherPosting.AccId=account.pkid
 where account.acctype=16 and VoucherPosting.VcDate between @StartDate and @EndDate Group by VoucherPosting.AccId</c>.Value



        Dim cmd As SQLiteCommand = New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("StartDate", DbType.String).Value = SqliteDateFormat(StartDate)
        cmd.Parameters.Add("EndDate", DbType.String).Value = SqliteDateFormat(EndDate)

        Dim DT As DataTable = New DataTable()
        DT.Load(cmd.ExecuteReader())
        cmd.Dispose()

        Return DT
    End Function

End Class
End Namespace
