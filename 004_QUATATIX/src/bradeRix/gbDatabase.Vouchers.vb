Imports QUATATIX.bradeRix.Common
Imports System.Data.SQLite
Namespace bradeRix

    Partial Public Class gbDatabase

        ''' <summary>
        ''' Deletes the voucher row whose pkid equals VID; VID is only read, never changed. No
        ''' voucher lines or other rows are removed here.
        ''' </summary>
        Public Sub VoucherDelete(ByRef VID As Integer)
            Try

                ' The XML literal's text content becomes the SQL text, so the statement can be
                ' written without string quoting.
                Dim sql As String = <c>Delete from Voucher where pkid=@pkid</c>
                Dim SQLITEcmd As SQLiteCommand
                SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
                ' The parameter is bound by name as a typed integer rather than pasted into the
                ' SQL text.
                SQLITEcmd.Parameters.Add("pkid", DbType.Int32).Value = VID
                SQLITEcmd.ExecuteNonQuery()
                SQLITEcmd.Dispose()
            Catch ex As Exception
                ' Any failure in preparing or running the delete reaches the caller only as a
                ' gbException with this fixed message; the original exception is not passed on.
                Throw New gbException("Unable to execute this action!", "")
            End Try

        End Sub
        'Invoice Send To DB
        Public Sub VoucherSendToDB(ByRef VC As Voucher)
            ' Stays empty if Stat matches none of the three cases below, and the command is then
            ' built with empty text.
            Dim sql As String = ""
            ' Stat picks the statement: a new row is inserted, an updated row is rewritten in full
            ' by PkID, and a deleted row is removed by PkID.
            Select Case VC.Stat
                Case RowState.rsNewRow
                    ' Column list and value list must stay in the same order. PkID is absent
                    ' because SQLite assigns it, and it is read back after execution.
                    sql = <c>  insert into Voucher (FyID,VcType,BookId,SerialNumber,VCNumber,VcDate,UserId,SubTotal,TaxAmount,
                            roundedOff,gtotal,remark,isCancelled,JobStatus,Priority,Address,contact,DeliveryDate,
                            TrialDate,DeliveredDate,isDelivered,A_AccID,B_AccId,C_AccId,D_AccId,E_AccID,PR_Period,PR_ST_Date,PR_TO_Date) values (
                            @FyID,@VcType,@BookId,@SerialNumber,@VCNumber,@VcDate,@UserId,@SubTotal,@TaxAmount,
                            @roundedOff,@gtotal,@remark,@isCancelled,@JobStatus,@Priority,@Address,@contact,@DeliveryDate,
                            @TrialDate,@DeliveredDate,@isDelivered,@A_AccID,@B_AccId,@C_AccId,@D_AccId,@E_AccID,@PR_Period,@PR_ST_Date,@PR_TO_Date)</c>
                Case RowState.rsUpdateRow
                    ' Every column is overwritten from the object, so any property left at its
                    ' default is written back as that default.
                    sql = <c>update Voucher
                            Set FyID=@FyID,VcType=@VcType,BookId=@BookId,SerialNumber=@SerialNumber,VCNumber=@VCNumber,
                            VcDate=@VcDate,UserId=@UserId,SubTotal=@SubTotal,TaxAmount=@TaxAmount,roundedOff=@roundedOff,
                            gtotal=@gtotal,remark=@remark,isCancelled=@isCancelled,JobStatus=@JobStatus,Priority=@Priority,
                            Address=@Address,contact=@contact,DeliveryDate=@DeliveryDate,TrialDate=@TrialDate,
                            DeliveredDate=@DeliveredDate,isDelivered=@isDelivered,A_AccID=@A_AccID,B_AccId=@B_AccId,C_AccId=@C_AccId,
                            D_AccId=@D_AccId,E_AccID=@E_AccID,PR_Period=@PR_Period,PR_ST_Date=@PR_ST_Date,PR_TO_Date=@PR_TO_Date where PkID=@PkID </c>
                Case RowState.rsDeleteRow
                    ' Only PkID is needed for a delete, so the block that binds the other fields
                    ' skips this case.
                    sql = <c>Delete from Voucher where PkID=@PkID</c>
            End Select

            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)

            ' PkID is bound only when Stat equals 1 or 2; the insert text has no @PkID
            ' placeholder.
            If VC.Stat = 1 Or VC.Stat = 2 Then SQLITEcmd.Parameters.Add("PkID", DbType.Int32).Value = VC.PkID


            ' Insert and update share this one block because both statements use the same set of
            ' named placeholders.
            If VC.Stat = RowState.rsNewRow Or VC.Stat = RowState.rsUpdateRow Then
                SQLITEcmd.Parameters.Add("VcType", DbType.Int32).Value = VC.VcType
                SQLITEcmd.Parameters.Add("BookId", DbType.Int32).Value = VC.BookId
                SQLITEcmd.Parameters.Add("SerialNumber", DbType.Int32).Value = VC.SerialNumber
                SQLITEcmd.Parameters.Add("VCNumber", DbType.String).Value = VC.VCNumber
                ' Dates are stored as text produced by SqliteDateFormat. Date filters elsewhere in
                ' this class bind their values through the same function so that the stored and
                ' the compared text match.
                SQLITEcmd.Parameters.Add("VcDate", DbType.String).Value = SqliteDateFormat(VC.VcDate)
                SQLITEcmd.Parameters.Add("UserId", DbType.Int32).Value = VC.UserId
                SQLITEcmd.Parameters.Add("A_AccID", DbType.Int32).Value = VC.A_AccID
                SQLITEcmd.Parameters.Add("B_AccId", DbType.Int32).Value = VC.B_AccID
                SQLITEcmd.Parameters.Add("C_AccId", DbType.Int32).Value = VC.C_AccID
                SQLITEcmd.Parameters.Add("D_AccId", DbType.Int32).Value = VC.D_AccID
                SQLITEcmd.Parameters.Add("E_AccID", DbType.Int32).Value = VC.E_AccID
                SQLITEcmd.Parameters.Add("SubTotal", DbType.Decimal).Value = VC.SubTotal
                SQLITEcmd.Parameters.Add("TaxAmount", DbType.Decimal).Value = VC.TaxAmount
                SQLITEcmd.Parameters.Add("gtotal", DbType.Decimal).Value = VC.gtotal
                SQLITEcmd.Parameters.Add("remark", DbType.String).Value = VC.remark
                SQLITEcmd.Parameters.Add("isCancelled", DbType.Int32).Value = VC.isCancelled
                SQLITEcmd.Parameters.Add("JobStatus", DbType.Int32).Value = VC.JobStatus
                SQLITEcmd.Parameters.Add("Address", DbType.String).Value = VC.Address
                ' The contact column is filled from the mobile property, not from a property named
                ' contact.
                SQLITEcmd.Parameters.Add("contact", DbType.String).Value = VC.mobile
                SQLITEcmd.Parameters.Add("DeliveryDate", DbType.String).Value = SqliteDateFormat(VC.DeliveryDate)
                SQLITEcmd.Parameters.Add("TrialDate", DbType.String).Value = SqliteDateFormat(VC.TrialDate)
                SQLITEcmd.Parameters.Add("DeliveredDate", DbType.String).Value = SqliteDateFormat(VC.DeliveredDate)
                SQLITEcmd.Parameters.Add("roundedOff", DbType.Decimal).Value = VC.roundedOff
                ' Priority is bound as a single-precision float, while the other numeric flags are
                ' bound as Int32.
                SQLITEcmd.Parameters.Add("Priority", DbType.Single).Value = VC.Priority
                SQLITEcmd.Parameters.Add("FyID", DbType.Int32).Value = VC.FyID
                SQLITEcmd.Parameters.Add("isDelivered", DbType.Int32).Value = VC.isDelivered

                SQLITEcmd.Parameters.Add("PR_Period", DbType.Int32).Value = VC.PR_Period
                ' The PR start and end dates go through the same text formatting as the voucher
                ' dates.
                SQLITEcmd.Parameters.Add("PR_ST_Date", DbType.String).Value = SqliteDateFormat(VC.PR_ST_Date)
                SQLITEcmd.Parameters.Add("PR_TO_Date", DbType.String).Value = SqliteDateFormat(VC.PR_TO_Date)
            End If

            Try

                SQLITEcmd.ExecuteNonQuery()
                SQLITEcmd.Dispose()
                SQLITEcmd = Nothing
                ' LastInsertRowId is read from the shared connection right after the insert.
                ' Another insert on that connection in between would change it, so this must
                ' directly follow ExecuteNonQuery. For example, if the insert gets rowid 57,
                ' VC.PkID becomes 57.
                If VC.Stat = RowState.rsNewRow Then VC.PkID = Me.dbConnection.LastInsertRowId
                ' After any successful execution the object is marked as an existing row, so a
                ' later VoucherSendToDB on a freshly inserted voucher issues an update by its new
                ' PkID instead of a second insert.
                VC.Stat = RowState.rsUpdateRow
            Catch ex As Exception
                ' Failures while executing are wrapped like those in VoucherDelete. Stat and PkID
                ' stay unchanged because these assignments come after ExecuteNonQuery.
                Throw New gbException("Unable to execute this action!", "")
            End Try
        End Sub
        'Voucher By Id
        Public Function VoucherByPkId(ByVal pkid As Long) As DataTable
            ' Returns every column of the single voucher with this pkid, or an empty table if none
            ' exists. Its query and result are the same as InvoiceSelectByID.
            Dim sql As String = <c>Select * from voucher  where pkid=@pkid </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("pkid", DbType.Int64).Value = pkid
            Dim dt As New DataTable
            ' The table is named "voucher" so that callers can find it by name if it is added to a
            ' DataSet.
            dt.TableName = "voucher"
            ' DataTable.Load reads the reader to the end and builds its columns from the reader's
            ' schema.
            dt.Load(SQLITEcmd.ExecuteReader())
            SQLITEcmd.Dispose()
            Return dt
        End Function

        Public Function Voucher_SelectHederByID(ByVal id As Integer) As DataTable
            ' Builds one header row for a voucher. The customer's details come from account
            ' through A_AccID, and the advance comes from the matching VoucherPosting Cr amount.
            Dim sql As String = <c>
		select voucher.VcNumber ,voucher.VcDate,account.title as CustomerName,voucher.SubTotal,voucher.TaxAmount,
voucher.roundedOff,voucher.gtotal,voucher.remark,VoucherPosting.Cr as advance,
account.email,account.mobile,voucher.address,voucher.contact,voucher.DeliveryDate,voucher.TrialDate from voucher
left join account on account.pkid=voucher.A_AccID
left join VoucherPosting on voucher.A_AccID=VoucherPosting.AccId and  VoucherPosting.VcId=@pkid and VoucherPosting.PostType =10
 where voucher.pkid=@pkid     </c>.Value

            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            ' The single @pkid placeholder is used twice in the SQL, in the join and in the WHERE,
            ' and one named parameter feeds both.
            SQLITEcmd.Parameters.Add("pkid", DbType.Int64).Value = id
            Dim dt As New DataTable
            Dim da As SQLiteDataAdapter
            da = New SQLiteDataAdapter(SQLITEcmd)
            ' Fill opens and closes nothing here because the connection is already open; it only
            ' runs the query and adds the rows.
            da.Fill(dt)
            SQLITEcmd.Dispose()
            da.Dispose()
            Return dt
        End Function
        'Invoice Selection By Id
        Public Function InvoiceSelectByID(ByVal pkid As Long) As DataTable
            Dim sql As String = <c>Select * from voucher  where pkid=@pkid </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("pkid", DbType.Int64).Value = pkid
            Dim dt As New DataTable
            dt.TableName = "voucher"
            dt.Load(SQLITEcmd.ExecuteReader())
            SQLITEcmd.Dispose()
            Return dt
        End Function
        'Invoice Items Select By InVoiceID
        Public Function invoiceitemsSelectByInvId(ByVal VoucherId As Long) As DataTable
            ' Loads the lines of one voucher with readable names joined in. If an item, tax
            ' account or unit is missing, its name column is null rather than the line being
            ' dropped.
            Dim sql As String = <c>
Select VoucherItem.PkID, VoucherItem.VoucherId,VoucherItem.VoucherDate,VoucherItem.ItemId,VoucherItem.unitid,VoucherItem.price,
VoucherItem.isService,VoucherItem.taxrate,VoucherItem.taxId,VoucherItem.discRate,VoucherItem.discAmunt,
VoucherItem.lineTotal,VoucherItem.qnt,VoucherItem.TaxAmount,VoucherItem.remark,
VoucherItem.LineSr,VoucherItem.msrFrmID,VoucherItem.MsrBookID,
item.title as ItemName,account.title as taxName,unit.title as UnitName
from VoucherItem
left join item on VoucherItem.ItemId=item.PkId
left join account on VoucherItem.taxId =account.PkId
left join unit on VoucherItem.unitid = unit.id

 where VoucherItem.VoucherId=@VoucherId  order by VoucherItem.LineSr

</c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("VoucherId", DbType.Int64).Value = VoucherId
            Dim dt As New DataTable
            ' Named "VoucherItem" to sit beside the "voucher" table returned by InvoiceSelectByID.
            dt.TableName = "VoucherItem"
            dt.Load(SQLITEcmd.ExecuteReader())
            SQLITEcmd.Dispose()
            Return dt
        End Function
        'Voucher Items By VoucherNumber
        Public Function VoucherItemByInvNumber(ByVal VCNumber As String)
            ' Lists the service lines (isService=1) of the voucher with this number. Each line
            ' carries its customer, final location, and the current process and worker from
            ' RunningProcess.
            Dim sql As String = <c>
select Voucher.pkid as VcID, Voucher.VCNumber,Voucher.VcDate,Voucher.DeliveryDate,Voucher.priority,
item.title as ItemName,VoucherItem.OQnt,VoucherItem.isCompleted,Voucher.A_AccID,VoucherItem.isDelivered,VoucherItem.DeliveredDate,
locations.title as FinalLocation,VoucherItem.PkID as VoucherLineID,RunningProcess.CurrentProcess,RunningProcess.CurrentWorker,VoucherItem.LineSr,
account.title as Customer
from VoucherItem   
left join Voucher  on VoucherItem.VoucherId=Voucher.pkid
left join account on Voucher.A_AccID=account.pkid
left join item on VoucherItem.ItemId=item.pkid
left join locations on VoucherItem.MsrBookID =locations.id
left join RunningProcess on VoucherItem.pkid=RunningProcess.VoucherLineID
where  Voucher.VCNumber=@VCNumber and VoucherItem.isService=1 
                              </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("VCNumber", DbType.String).Value = VCNumber

            Dim sqlda As New SQLiteDataAdapter(SQLITEcmd)
            Dim Dt As New DataTable
            sqlda.Fill(Dt)
            SQLITEcmd.Dispose()
            sqlda.Dispose()
            ' A copy of the filled table is returned, not the table itself.
            Return Dt.Copy
        End Function

        'Voucher Items By CustomerID
        Public Function VoucherItemByCustomer(ByVal CID As Integer)
            ' Same column set as VoucherItemByInvNumber except that Customer is omitted, but the
            ' rows are picked by customer.
            Dim sql As String = <c>
select Voucher.pkid as VcID, Voucher.VCNumber,Voucher.VcDate,Voucher.DeliveryDate,Voucher.priority,
item.title as ItemName,VoucherItem.OQnt,VoucherItem.isCompleted,Voucher.A_AccID,VoucherItem.isDelivered,VoucherItem.DeliveredDate,
locations.title as FinalLocation,VoucherItem.PkID as VoucherLineID,RunningProcess.CurrentProcess,RunningProcess.CurrentWorker,VoucherItem.LineSr
from VoucherItem   
left join Voucher  on VoucherItem.VoucherId=Voucher.pkid
left join account on Voucher.A_AccID=account.pkid
left join item on VoucherItem.ItemId=item.pkid
left join locations on VoucherItem.MsrBookID =locations.id
left join RunningProcess on VoucherItem.pkid=RunningProcess.VoucherLineID
where Voucher.PkID in (
select Voucher.pkid from VoucherItem 
left join Voucher on VoucherItem.VoucherId= Voucher.PkID
where Voucher.A_AccID=@cid and  VoucherItem.isDelivered =1
group by VoucherItem.VoucherId) and VoucherItem.isService=1   </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("cid", DbType.Int32).Value = CID

            Dim sqlda As New SQLiteDataAdapter(SQLITEcmd)
            Dim Dt As New DataTable
            sqlda.Fill(Dt)
            SQLITEcmd.Dispose()
            sqlda.Dispose()
            Return Dt.Copy
        End Function
        'Voucher Items By OrderId
        Public Function VoucherItemStatusByVoucherID(ByVal VoucherId As Integer) As DataTable
            ' Per-line status of the service lines of one voucher, with the running process,
            ' worker and worker delivery date from RunningProcess.
            Dim sql As String = <c>
                              
select 
item.title as ItemName,VoucherItem.OQnt,unit.title as UnitName,VoucherItem.isCompleted,VoucherItem.isDelivered,VoucherItem.DeliveredDate,
RunningProcess.CurrentProcess ,RunningProcess.CurrentWorker,RunningProcess.WorkerDelDate ,
VoucherItem.PkID 
from VoucherItem   
left join Voucher  on VoucherItem.VoucherId=Voucher.pkid
left join account on Voucher.A_AccID=account.pkid
left join item on VoucherItem.ItemId=item.pkid
left join unit on VoucherItem.unitId=unit.id
left join RunningProcess on VoucherItem.pkid=RunningProcess.VoucherLineID
where VoucherItem.VoucherId=@VoucherId and VoucherItem.isService=1
                          </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("VoucherId", DbType.Int32).Value = VoucherId
            Dim Ds As New DataSet
            ' Constraint checking is turned off before loading. Load can infer a key from the
            ' reader's schema, and joined rows that repeat VoucherItem.PkID would otherwise raise
            ' a constraint error.
            Ds.EnforceConstraints = False
            Ds.Load(SQLITEcmd.ExecuteReader(), LoadOption.OverwriteChanges, "")
            SQLITEcmd.Dispose()
            ' Load creates exactly one table from the single result set, so Tables(0) is that
            ' result.
            Return Ds.Tables(0)
        End Function
        ' VoucherItemProcessChild
        Public Sub VoucherItemProcessChild(ByRef DtTable As DataTable, ByVal VoucherLineID As Long)
            ' The caller's variable is replaced by a new table, so any table passed in is not
            ' filled or reused.
            DtTable = New DataTable
            Dim sqlda As SQLiteDataAdapter
            Dim SQLITEcmd As SQLiteCommand
            Dim sql As String = ""

            ' Lists every process step recorded for one voucher line, with process, worker and
            ' location names. Unknown ids give null names rather than dropping the step.
            sql = <c>
select 
process.title as ProcessName ,VoucherItemProcess.workerId ,VoucherItemProcess.WorkerDelDate ,
VoucherItemProcess.CompletedDate,VoucherItemProcess.AssignDate,
locations.title as Location,wkr.title as WorkerName
from VoucherItemProcess   
left join process on VoucherItemProcess.ProcessId =process.PkID
left join account as Wkr on VoucherItemProcess.workerId=Wkr.pkid
left join locations on VoucherItemProcess.LocId =locations.id

where VoucherItemProcess.VoucherLineID=@VoucherLineID
                     </c>
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("VoucherLineID", DbType.Int64).Value = VoucherLineID

            sqlda = New SQLiteDataAdapter(SQLITEcmd)
            sqlda.Fill(DtTable)
            SQLITEcmd.Dispose()
            sqlda.Dispose()
        End Sub
        'VoucherItemProcessBatchCollectionAll
        Public Function VoucherItemProcessBatchCollectionAll(ByVal workerId As Integer) As DataTable
            ' Lists the process rows assigned to one worker with status 1, across all dates. The
            ' other two batch functions return this same column layout filtered further by date.
            Dim sql As String = <c>
select Voucher.VCNumber,Voucher.VcDate,account.title as CustomerName,
item.title as ItemName,VoucherItemProcess.Qty as oqnt,
process.title as CurrentProcess ,VoucherItemProcess.wages,VoucherItemProcess.rate
,VoucherItemProcess.id as CurrentPID,VoucherItemProcess.VoucherLineID from VoucherItemProcess   
left join Voucher  on VoucherItemProcess.VoucherID=Voucher.pkid
left join account on Voucher.A_AccID=account.pkid
left join item on VoucherItemProcess.ItemID=item.pkid
left join process on  VoucherItemProcess.ProcessId=process.PkID
where VoucherItemProcess.workerId=@workerId and VoucherItemProcess.status=1 
                                </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("workerId", DbType.Int32).Value = workerId
            Dim dt As New DataTable
            dt.Load(SQLITEcmd.ExecuteReader())
            SQLITEcmd.Dispose()
            Return dt
        End Function
        'VoucherItemProcessBatchAllotmentByAssignDate
        Public Function VoucherItemProcessBatchAllotmentByAsignDate(ByVal workerId As Integer, ByVal AssignDate As Date) As DataTable
            ' Same as VoucherItemProcessBatchCollectionAll, narrowed to rows whose AssignDate
            ' equals the given day.
            Dim sql As String = <c>
select Voucher.VCNumber,Voucher.VcDate,account.title as CustomerName,
item.title as ItemName,VoucherItemProcess.Qty as oqnt,
process.title as CurrentProcess ,VoucherItemProcess.wages,VoucherItemProcess.rate
,VoucherItemProcess.id as CurrentPID,VoucherItemProcess.VoucherLineID from VoucherItemProcess   
left join Voucher  on VoucherItemProcess.VoucherID=Voucher.pkid
left join account on Voucher.A_AccID=account.pkid
left join item on VoucherItemProcess.ItemID=item.pkid
left join process on  VoucherItemProcess.ProcessId=process.PkID
where VoucherItemProcess.workerId=@workerId and VoucherItemProcess.status=1 and VoucherItemProcess.AssignDate=@AssignDate

                                </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("workerId", DbType.Int32).Value = workerId
            ' The comparison is plain text equality with the output of SqliteDateFormat, so only
            ' rows stored in exactly that text form match; a stored value with a different format
            ' or a time part would not.
            SQLITEcmd.Parameters.Add("AssignDate", DbType.String).Value = SqliteDateFormat(AssignDate)
            Dim dt As New DataTable
            dt.Load(SQLITEcmd.ExecuteReader())
            SQLITEcmd.Dispose()
            Return dt

        End Function

        'Batchcollection by workerdeldate
        Public Function VoucherItemProcessBatchCollectionByWorkerDelDate(ByVal workerId As Integer, ByVal WorkerDelDate As Date) As DataTable
            ' Same as VoucherItemProcessBatchCollectionAll, narrowed to rows whose WorkerDelDate
            ' equals the given day.
            Dim sql As String = <c>
select Voucher.VCNumber,Voucher.VcDate,account.title as CustomerName,
item.title as ItemName,VoucherItemProcess.Qty as oqnt,
process.title as CurrentProcess ,VoucherItemProcess.wages,VoucherItemProcess.rate
,VoucherItemProcess.id as CurrentPID,VoucherItemProcess.VoucherLineID from VoucherItemProcess   
left join Voucher  on VoucherItemProcess.VoucherID=Voucher.pkid
left join account on Voucher.A_AccID=account.pkid
left join item on VoucherItemProcess.ItemID=item.pkid
left join process on  VoucherItemProcess.ProcessId=process.PkID
where VoucherItemProcess.workerId=@workerId and VoucherItemProcess.status=1 and VoucherItemProcess.WorkerDelDate=@WorkerDelDate

                                </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("workerId", DbType.Int32).Value = workerId
            ' Matched as text in the same way as AssignDate in the function above.
            SQLITEcmd.Parameters.Add("WorkerDelDate", DbType.String).Value = SqliteDateFormat(WorkerDelDate)
            Dim dt As New DataTable
            dt.Load(SQLITEcmd.ExecuteReader())
            SQLITEcmd.Dispose()
            Return dt
        End Function
        'VoucherItem Advance Report
        Public Sub VoucherItemAdvanceReport(ByRef DtTable As DataTable, ByVal Wheresql As String, ByVal date1 As Date, ByVal date2 As Date, ByVal ProcessStatus As Integer)

            ' The caller's table reference is replaced by a new table that the query fills.
            DtTable = New DataTable

            Dim sql As String = ""
            Dim sql2 As String = ""
            Dim sqlda As SQLiteDataAdapter
            Dim SQLITEcmd As SQLiteCommand
            'ProcessStatus 1= all
            'ProcessStatus 2= Running

            Select Case ProcessStatus
                ' Report over all service lines, with process data taken from RunningProcess;
                ' lines with no running process still appear with those columns null.
                Case = 1
                    ' The text ends with "and", so Wheresql must supply the rest of the condition.
                    ' Without it the command text is not valid SQL.
                    sql = <c>
                              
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
where VoucherItem.isService=1 and 
                          </c>.Value
                    sql2 = " order by Voucher.VcDate,Voucher.VCNumber,VoucherItem.LineSr "
                ' Report built from VoucherItemProcess, with process, worker and location names
                ' joined in.
                Case = 2
                    sql = <c>
select Voucher.pkid as VcID, Voucher.VCNumber,Voucher.VcDate,Voucher.DeliveryDate,Voucher.priority,VoucherItem.TrialDate,VoucherItem.TrialDone,account.title as CustomerName,
item.title as ItemName,VoucherItem.OQnt,unit.title as UnitName,VoucherItem.isCompleted,VoucherItem.isDelivered,VoucherItem.DeliveredDate,
process.title as CurrentProcess ,VoucherItemProcess.workerId ,VoucherItemProcess.WorkerDelDate ,
VoucherItemProcess.CompletedDate,VoucherItemProcess.AssignDate,locations.title as FinalLocation,
VoucherItem.PkID ,Wkr.title as CurrentWorker,Voucher.A_AccID,VoucherItem.LineSr
from VoucherItem   
left join Voucher  on VoucherItem.VoucherId=Voucher.pkid

left join account on Voucher.A_AccID=account.pkid
left join item on VoucherItem.ItemId=item.pkid
left join unit on VoucherItem.unitId=unit.id
left join  VoucherItemProcess on VoucherItemProcess.VoucherLineID=VoucherItem.pkid
left join process on VoucherItemProcess.ProcessId =process.PkID
left join account as Wkr on VoucherItemProcess.workerId=Wkr.pkid
left join locations on VoucherItem.MsrBookID =locations.id
where VoucherItem.isService=1 and VoucherItemProcess.status=2  and
                          </c>.Value
                    sql2 = " order by Voucher.VcDate,Voucher.VCNumber,VoucherItem.LineSr "

            End Select

            ' The command is the fixed head, then the caller's condition, then the ordering. For
            ' any ProcessStatus other than 1 or 2, both fixed parts stay empty and the command
            ' text is Wheresql alone.
            SQLITEcmd = New SQLiteCommand(sql & Wheresql & sql2, Me.dbConnection)
            ' @date1 and @date2 are always bound, so Wheresql may refer to them; a condition that
            ' does not use them leaves them unused. Both are formatted as text like the stored
            ' dates.
            SQLITEcmd.Parameters.Add("date1", DbType.String).Value = SqliteDateFormat(date1)
            SQLITEcmd.Parameters.Add("date2", DbType.String).Value = SqliteDateFormat(date2)
            sqlda = New SQLiteDataAdapter(SQLITEcmd)
            sqlda.Fill(DtTable)

            SQLITEcmd.Dispose()
            sqlda.Dispose()
        End Sub
        ''' <summary>
        ''' Loads every service line of one customer's vouchers into the caller's variable, using
        ''' the same columns and joins as the ProcessStatus 1 report but with no ordering.
        ''' </summary>
        Public Sub VoucherItemSelectByA_AccId(ByRef DtTable As DataTable, ByVal A_AccId As Integer)
            DtTable = New DataTable
            Dim sql As String = <c>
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
where VoucherItem.isService=1  and Voucher.A_AccId=@A_AccId
                          </c>
            Dim SQLITEcmd As SQLiteCommand
            SQLITEcmd = New SQLiteCommand(sql, Me.dbConnection)
            SQLITEcmd.Parameters.Add("A_AccId", DbType.Int32).Value = A_AccId
            Dim Ds As New DataSet
            ' Constraints are relaxed as in VoucherItemStatusByVoucherID, since the RunningProcess
            ' join can repeat VoucherItem.PkID.
            Ds.EnforceConstraints = False
            Ds.Load(SQLITEcmd.ExecuteReader(), LoadOption.OverwriteChanges, "")
            ' The caller's variable ends up pointing at the DataSet's only table, replacing the
            ' empty table created at the start of the method.
            DtTable = Ds.Tables(0)
            SQLITEcmd.Dispose()
        End Sub

    End Class
End Namespace
