' Reads and writes the per-line work records (VoucherItemProcess), the ledger postings
' (VoucherPosting) and account lists over the shared dbConnection, and returns query results as
' DataTables, DataRows or scalars. The two ToDB/UpdateToDB writers pick INSERT, UPDATE or DELETE
' from the object's Stat. After an insert they store the new row id and switch Stat to Modified,
' so calling them again on the same object updates that row instead of adding another. Every date
' goes through SqliteDateFormat, both when stored and when used as a BETWEEN bound, so the range
' filters compare text written in one format.
Imports QUATATIX.bradeRix.Common.Common
Imports System.Data.SQLite


Namespace bradeRix
Partial Public Class gbDatabase

    ''' <summary>
    ''' Fills Res from the PreviousMsr row matching Res.A_AccId and Res.ItemId, so Res must already
    ''' carry both ids. The measurement data comes either from the earlier voucher line's saved
    ''' answers or from the blank question set of Res.msrFrmId.
    ''' </summary>
    Public Sub PriviousMsrSelect(ByRef Res As PreviousMsr)
        Dim C As New SQLiteCommand("Select * from PreviousMsr where A_AccId=@A_AccId and ItemId=@ItemId", Me.dbConnection)
        C.Parameters.Add("ItemId", DbType.Int32).Value = Res.ItemId
        C.Parameters.Add("A_AccId", DbType.Int32).Value = Res.A_AccId
        Dim R As SQLiteDataReader
        R = C.ExecuteReader
        ' The result of Read is not checked. HasRows below decides whether a row exists, and only
        ' the first matching row is used.
        R.Read()

        ' When ClearForm is set, an existing history row is ignored and the blank form is loaded,
        ' as if there were no earlier record.
        If R.HasRows And Not Res.ClearForm Then
            Res.HasLastRecord = True
            Res.LastVisitDate = R.Item("LastVisitDate")
            Res.A_AccId = R("A_AccId")
            Res.ItemId = R("ItemId")
            Res.VoucherLineID = R("VoucherLineID")
            ' Loads the saved answers of the earlier voucher line whose id was just read, so an
            ' earlier measurement can be shown again.
            Res.MsrData = Me.VoucherItemMs_ByVoucherLineId(Res.VoucherLineID)
        Else
            Res.HasLastRecord = False
            ' VoucherLineID and LastVisitDate keep whatever values Res already had, and only the
            ' question set for Res.msrFrmId is loaded.
            Res.MsrData = Me.VoucherItemMs_ByMsrFrmID(Res.msrFrmId)

        End If
        R.Close()
        C.Dispose()
        R = Nothing

    End Sub

    ''' <summary>
    ''' Returns the answers stored for one voucher line, joined to their questions and ordered by
    ''' the question's sr. The query starts from VoucherItemMsr with a LEFT JOIN, so an answer whose
    ''' question row is gone still appears, with null question columns.
    ''' </summary>
    Public Function VoucherItemMs_ByVoucherLineId(VoucherLineId As Integer) As DataTable

        Dim d1 = <c>
                                    select msrfrmques.id,msrfrmques.title,msrfrmques.defaultopts,msrfrmques.remark,
VoucherItemMsr.answervalue,msrfrmques.sr from VoucherItemMsr
left join msrfrmques on VoucherItemMsr.quesid= msrfrmques.id
where VoucherItemMsr.VoucherLineId=@VoucherLineId order by msrfrmques.sr
                                </c>.Value

        Dim C As New SQLiteCommand(d1, Me.dbConnection)

        C.Parameters.Add("VoucherLineId", DbType.Int32).Value = VoucherLineId

        Dim dt As New DataTable
        dt.Load(C.ExecuteReader)
        C.Dispose()

        Return dt
    End Function

    ''' <summary>
    ''' Changes only isPaid and PayrollID on the row with vp.id and leaves every other column
    ''' untouched. vp is not modified.
    ''' </summary>
    Public Sub VoucherItemProcessMarkAsPaid(ByRef vp As VoucherItemProcess)
        Dim C As New SQLiteCommand("Update VoucherItemProcess set isPaid=@isPaid,PayrollID=@PayrollID where id=@id", Me.dbConnection)
        C.Parameters.Add("id", DbType.Int32).Value = vp.id
        C.Parameters.Add("isPaid", DbType.Int32).Value = vp.isPaid
        C.Parameters.Add("PayrollID", DbType.Int32).Value = vp.PayrollID
        C.ExecuteNonQuery()
        C.Dispose()
    End Sub

    ''' <summary>
    ''' Writes vp according to vp.Stat. Inserted adds a row, Modified rewrites every column by id,
    ''' and Deleted removes the row by id.
    ''' </summary>
    Public Sub VoucherItemProcessToDB(ByRef vp As VoucherItemProcess)
        Dim SQL As String = ""

        Select Case vp.Stat
            Case RowState.Inserted
                Dim q1 = <c>Insert into VoucherItemProcess (VoucherID,VoucherLineID,ItemID,ProcessId,workerId,CustomerID,Qty,Rate,wages,
status,remark,AssignDate,
WorkerDelDate,CompletedDate,LocId,PayrollID,WrkCat,duration,rating,Sr,isPaid
)values(@VoucherID,@VoucherLineID,@ItemID,@ProcessId,@workerId,@CustomerID,@Qty,@Rate,@wages,@status,@remark,@AssignDate,
@WorkerDelDate,@CompletedDate,
@LocId,@PayrollID,@WrkCat,@duration,@rating,@Sr,@isPaid
)</c>.Value
                SQL = q1

            Case RowState.Modified
                Dim q1 = <c>Update VoucherItemProcess set VoucherID=@VoucherID,ItemID=@ItemID,VoucherLineID=@VoucherLineID,
ProcessId=@ProcessId,workerId=@workerId,CustomerID=@CustomerID,Qty=@Qty,Rate=@Rate,wages=@wages,status=@status,remark=@remark,
AssignDate=@AssignDate,WorkerDelDate=@WorkerDelDate,CompletedDate=@CompletedDate,LocId=@LocId,PayrollID=@PayrollID,
WrkCat=@WrkCat,duration=@duration,rating=@rating,Sr=@Sr,isPaid=@isPaid where id=@id</c>.Value
                SQL = q1


            Case RowState.Deleted
                Dim q1 = <c>Delete from VoucherItemProcess where id=@id</c>.Value
                SQL = q1

        End Select

        Dim C As New SQLiteCommand(SQL, Me.dbConnection)

        ' Only the UPDATE and DELETE statements have a WHERE on id, so @id is bound only for those
        ' states.
        If vp.Stat = RowState.Modified Or vp.Stat = RowState.Deleted Then
            C.Parameters.Add("id", DbType.Int32).Value = vp.id
        End If

        ' DELETE uses no column values, so these parameters are bound only for INSERT and UPDATE.
        ' Each column named in those statements needs a parameter here, or the command fails.
        If vp.Stat = RowState.Modified Or vp.Stat = RowState.Inserted Then
            C.Parameters.Add("VoucherID", DbType.Int32).Value = vp.VoucherID
            C.Parameters.Add("VoucherLineID", DbType.Int32).Value = vp.VoucherLineID
            C.Parameters.Add("ItemID", DbType.Int32).Value = vp.ItemID
            C.Parameters.Add("ProcessId", DbType.Int32).Value = vp.ProcessId
            C.Parameters.Add("workerId", DbType.Int32).Value = vp.workerId
            C.Parameters.Add("CustomerID", DbType.Int32).Value = vp.CustomerID
            C.Parameters.Add("Qty", DbType.Int32).Value = vp.Qty
            C.Parameters.Add("Rate", DbType.Decimal).Value = vp.Rate
            C.Parameters.Add("wages", DbType.Decimal).Value = vp.wages
            C.Parameters.Add("status", DbType.Int32).Value = vp.status
            C.Parameters.Add("remark", DbType.String).Value = vp.remark
            ' The dates are stored as text produced by SqliteDateFormat.
            ' VoucherItemProcessSelByWkrByPrd formats its bounds the same way, so its BETWEEN on
            ' CompletedDate compares values in one format.
            C.Parameters.Add("AssignDate", DbType.String).Value = gbDatabase.SqliteDateFormat(vp.AssignDate)
            C.Parameters.Add("WorkerDelDate", DbType.String).Value = gbDatabase.SqliteDateFormat(vp.WorkerDelDate)
            C.Parameters.Add("CompletedDate", DbType.String).Value = gbDatabase.SqliteDateFormat(vp.CompletedDate)
            C.Parameters.Add("LocId", DbType.Int32).Value = vp.LocId
            C.Parameters.Add("PayrollID", DbType.Int32).Value = vp.PayrollID
            C.Parameters.Add("WrkCat", DbType.Int32).Value = vp.WrkCat
            C.Parameters.Add("duration", DbType.Int32).Value = vp.duration
            C.Parameters.Add("rating", DbType.Int32).Value = vp.rating
            C.Parameters.Add("Sr", DbType.Int32).Value = vp.Sr
            C.Parameters.Add("isPaid", DbType.Int32).Value = vp.isPaid

        End If

        C.ExecuteNonQuery()
        C.Dispose()

        ' Without this switch, saving the same object again would insert a duplicate row.
        ' LastInsertRowId belongs to the connection, so it still holds the id of the INSERT above.
        If vp.Stat = RowState.Inserted Then
            vp.Stat = RowState.Modified
            vp.id = Me.dbConnection.LastInsertRowId
        End If

    End Sub

    ''' <summary>
    ''' Lists the work records attached to one payroll, ordered by sr. LEFT JOINs add the voucher
    ''' number and date, process name, customer (the voucher's A_AccId account) and item name, and a
    ''' missing lookup row gives nulls rather than dropping the record.
    ''' </summary>
    Public Function VoucherItemProcessSelByPayrollID(PayrollID As Integer) As DataTable
        Dim q = <c>
 Select  VoucherItemProcess.id,VoucherItemProcess.VoucherLineID,Voucher.VCNumber,Voucher.A_AccId,Voucher.VcDate,
 VoucherItemProcess.ProcessId,process.title as ProcessName,
account.title as Customer,VoucherItemProcess.AssignDate,VoucherItemProcess.CompletedDate,
VoucherItemProcess.isPaid,VoucherItemProcess.qty,VoucherItemProcess.rate,VoucherItemProcess.wages,
VoucherItem.ItemId,Item.title as ItemName
            from VoucherItemProcess
left join voucher on VoucherItemProcess.VoucherID= voucher.pkid
left join Process on  VoucherItemProcess.ProcessId =Process.PkID
left join account on Voucher.A_AccId= account.pkid
left join VoucherItem on VoucherItemProcess.VoucherLineID=VoucherItem.PkID
left join item on VoucherItem.ItemID=item.pkid

 where VoucherItemProcess.PayrollID=@PayrollID order by VoucherItemProcess.sr
                                </c>.Value

        Dim C As New SQLiteCommand(q, dbConnection)
        C.Parameters.Add("PayrollID", System.Data.DbType.Int32).Value = PayrollID
        Dim dt As New DataTable
        dt.Load(C.ExecuteReader)
        C.Dispose()

        Return dt

    End Function
    ''' <summary>
    ''' Returns the completed work records of one worker that have isPaid = 2 and a CompletedDate
    ''' within StDate..EnDate, with both ends included. It uses the same column set and joins as
    ''' VoucherItemProcessSelByPayrollID.
    ''' </summary>
    Public Function VoucherItemProcessSelByWkrByPrd(WorkerID As Integer, StDate As Date, EnDate As Date) As DataTable
        Dim q As String = <c>
 Select  VoucherItemProcess.id,VoucherItemProcess.VoucherLineID,Voucher.VCNumber,Voucher.A_AccId,Voucher.VcDate,
 VoucherItemProcess.ProcessId,process.title as ProcessName,
account.title as Customer,VoucherItemProcess.AssignDate,VoucherItemProcess.CompletedDate,
VoucherItemProcess.isPaid,VoucherItemProcess.qty,VoucherItemProcess.rate,VoucherItemProcess.wages,
VoucherItem.ItemId,Item.title as ItemName
            from VoucherItemProcess
left join voucher on VoucherItemProcess.VoucherID= voucher.pkid
left join Process on  VoucherItemProcess.ProcessId =Process.PkID
left join account on Voucher.A_AccId= account.pkid
left join VoucherItem on VoucherItemProcess.VoucherLineID=VoucherItem.PkID
left join item on VoucherItem.ItemID=item.pkid

 where VoucherItemProcess.workerId=@WorkerID and VoucherItemProcess.isPaid=2 and VoucherItemProcess.CompletedDate  between @StDate and @EnDate order by VoucherItemProcess.sr
                                </c>
        Dim C As New SQLiteCommand(q, dbConnection)
        C.Parameters.Add("WorkerID", DbType.Int32).Value = WorkerID
        ' Both bounds are formatted like the stored CompletedDate, so the comparison is between
        ' text values of the same shape.
        C.Parameters.Add("StDate", DbType.String).Value = gbDatabase.SqliteDateFormat(StDate)
        C.Parameters.Add("EnDate", DbType.String).Value = gbDatabase.SqliteDateFormat(EnDate)


        Dim dt As New DataTable
        dt.Load(C.ExecuteReader)
        C.Dispose()

        Return dt

    End Function
    ''' <summary>
    ''' Lists the work records of a whole voucher (VoucherID &gt; 0) or of one voucher line
    ''' (VoucherLineId &gt; 0). Worker, process and location titles are joined in, and rows are
    ''' ordered by sr.
    ''' </summary>
    Public Function VoucherItemProcessByVoucherLineID(Optional VoucherID As Integer = 0, Optional VoucherLineId As Integer = 0) As DataTable


        Dim q As String = ""
        Dim a As SQLiteParameter = Nothing

        If VoucherID > 0 Then
            Dim x1 = <c>
 Select VoucherItemProcess.id,VoucherItemProcess.VoucherID,VoucherItemProcess.VoucherLineID,VoucherItemProcess.ProcessId,process.title as Process,account.title as Worker,
VoucherItemProcess.workerId,VoucherItemProcess.CustomerID,VoucherItemProcess.ItemID,
VoucherItemProcess.qty, VoucherItemProcess.rate,VoucherItemProcess.wages,VoucherItemProcess.status,
VoucherItemProcess.remark,VoucherItemProcess.AssignDate,VoucherItemProcess.WorkerDelDate,VoucherItemProcess.CompletedDate,
VoucherItemProcess.LocId,locations.title as location,VoucherItemProcess.PayrollID,VoucherItemProcess.isPaid,VoucherItemProcess.WrkCat,VoucherItemProcess.duration,VoucherItemProcess.Sr,
VoucherItemProcess.rating
     from VoucherItemProcess
left join Process on  VoucherItemProcess.ProcessId =Process.PkID
left join account on VoucherItemProcess.workerId= account.pkid
left join locations on VoucherItemProcess.LocId= locations.id

 where VoucherItemProcess.VoucherID=@VoucherID order by VoucherItemProcess.sr
</c>.Value
            q = x1

            a = New SQLiteParameter("VoucherID", DbType.Int32)
            a.Value = VoucherID


        End If
        If VoucherLineId > 0 Then
            Dim x1 = <c>
  Select VoucherItemProcess.id,VoucherItemProcess.VoucherID,VoucherItemProcess.VoucherLineID,VoucherItemProcess.ProcessId,process.title as Process,account.title as Worker,
VoucherItemProcess.workerId,VoucherItemProcess.CustomerID,VoucherItemProcess.ItemID,
VoucherItemProcess.qty,VoucherItemProcess.rate,VoucherItemProcess.wages,VoucherItemProcess.status,
VoucherItemProcess.remark,VoucherItemProcess.AssignDate,VoucherItemProcess.WorkerDelDate,VoucherItemProcess.CompletedDate,
VoucherItemProcess.LocId,locations.title as location,VoucherItemProcess.PayrollID,VoucherItemProcess.isPaid,VoucherItemProcess.WrkCat,VoucherItemProcess.duration,VoucherItemProcess.Sr,
VoucherItemProcess.rating   from VoucherItemProcess
left join Process on  VoucherItemProcess.ProcessId =Process.PkID
left join account on VoucherItemProcess.workerId= account.pkid
left join locations on VoucherItemProcess.LocId= locations.id
 where VoucherItemProcess.VoucherLineID=@VoucherLineID order by VoucherItemProcess.sr

                                </c>.Value
            q = x1

            a = New SQLiteParameter("VoucherLineID", DbType.Int32)
            a.Value = VoucherLineId

        End If

        Dim C As New SQLiteCommand(q, dbConnection)
        C.Parameters.Add(a)


        Dim dt As New DataSet
        ' With constraints off, columns that the reader's schema marks unique or non-null do not
        ' stop loading when the joined rows break those rules. Load with an empty name adds a
        ' single table, which is returned as Tables(0).
        dt.EnforceConstraints = False
        dt.Load(C.ExecuteReader, LoadOption.OverwriteChanges, "")

        C.Dispose()

        Return dt.Tables(0)

    End Function

    ''' <summary>
    ''' Sums amount over every posting with VcType 12. SUM over no rows gives NULL, and the function
    ''' then returns its default of 0.
    ''' </summary>
    Public Function VoucherPostingGetOpBalDiff() As Decimal
        Dim q1 = <c>select sum(VoucherPosting.amount) from VoucherPosting where VoucherPosting.VcType=12</c>.Value

        Dim C As New SQLiteCommand(q1, dbConnection)
        Dim r As Object = C.ExecuteScalar
        If Not IsDBNull(r) Then VoucherPostingGetOpBalDiff = r
        C.Dispose()

    End Function
    ''' <summary>
    ''' Returns the first VcType 12 posting of account PkID. The caller must know such a row exists,
    ''' because an empty result makes Rows(0) throw.
    ''' </summary>
    Public Function VoucherPostingGetBalance(PkID As Integer) As DataRow
        Dim C As New SQLiteCommand("Select * from VoucherPosting where VcType=12 and AccId=@PKID", dbConnection)
        C.Parameters.Add("PKID", DbType.Int32).Value = PkID
        Dim dt As New DataTable
        dt.Load(C.ExecuteReader)
        C.Dispose()

        Return dt.Rows(0)

    End Function
    ''' <summary>
    ''' Same Stat-driven write as VoucherItemProcessToDB, keyed by PkID. Here Unchanged is treated
    ''' like Modified.
    ''' </summary>
    Public Sub VoucherPostingUpdateToDB(ByRef p As VoucherPosting)
        Dim SQL As String = ""

        Select Case p.Stat
            Case RowState.Inserted
                Dim q1 = <c>insert into VoucherPosting (FyID,PostType,VcType,VcDate,VcId,VcLineID,sr,AccId,amount,Dr,Cr,RefAccID,CustomString1,CustomString2,isChild)
values(@FyID,@PostType,@VcType,@VcDate,@VcId,@VcLineID,@sr,@AccId,@amount,@Dr,@Cr,@RefAccID,@CustomString1,@CustomString2,@isChild)</c>.Value
                SQL = q1

            Case RowState.Modified, RowState.Unchanged
                ' A loaded posting stays Unchanged whatever its setters change, so it is written
                ' back as an update.
                Dim q1 = <c>update VoucherPosting set FyID=@FyID,PostType=@PostType,VcType=@VcType,VcDate=@VcDate,
VcId=@VcId,VcLineID=@VcLineID,sr=@sr,AccId=@AccId,amount=@amount,Dr=@Dr,Cr=@Cr,RefAccID=@RefAccID,
CustomString1=@CustomString1,CustomString2=@CustomString2,isChild=@isChild
 where PkID=@PkID</c>.Value
                SQL = q1
            Case RowState.Deleted
                Dim q1 = <c>
                              delete from VoucherPosting where PkID=@PkID
                          </c>.Value
                SQL = q1
        End Select

        Dim C As New SQLiteCommand(SQL, Me.dbConnection)

        ' The id is bound for the states whose statements filter by PkID, and the column values
        ' for the states that write columns. An Unchanged posting therefore gets both, exactly
        ' like a Modified one.
        If p.Stat = RowState.Modified Or p.Stat = RowState.Unchanged Or p.Stat = RowState.Deleted Then
            C.Parameters.Add("PkID", DbType.Int32).Value = p.PkID
        End If
        If p.Stat = RowState.Modified Or p.Stat = RowState.Unchanged Or p.Stat = RowState.Inserted Then
            C.Parameters.Add("FyID", DbType.Int32).Value = p.FyID
            C.Parameters.Add("PostType", DbType.Int32).Value = p.PostType
            C.Parameters.Add("VcType", DbType.Int32).Value = p.VcType
            ' VcDate is stored in the same formatted text that VoucherPostingAccBalByAccID and
            ' VoucherPostingByRPT use for their range bounds.
            C.Parameters.Add("VcDate", DbType.String).Value = SqliteDateFormat(p.VcDate)
            C.Parameters.Add("VcId", DbType.Int64).Value = p.VcId
            C.Parameters.Add("VcLineID", DbType.Int64).Value = p.VcLineID
            C.Parameters.Add("sr", DbType.Int32).Value = p.sr
            C.Parameters.Add("AccId", DbType.Int32).Value = p.AccId
            C.Parameters.Add("amount", DbType.Double).Value = p.amount
            C.Parameters.Add("Dr", DbType.Double).Value = p.dr
            C.Parameters.Add("Cr", DbType.Double).Value = p.Cr
            C.Parameters.Add("RefAccID", DbType.Int32).Value = p.RefAccID
            C.Parameters.Add("isChild", DbType.Int32).Value = p.isChild
            C.Parameters.Add("CustomString1", DbType.String).Value = p.CustomString1
            C.Parameters.Add("CustomString2", DbType.String).Value = p.CustomString2


        End If

        C.ExecuteNonQuery()

        ' PkID takes the new row id, and Stat turns to Modified, so a later save of this object
        ' updates the row it just created.
        If p.Stat = RowState.Inserted Then
            p.PkID = Me.dbConnection.LastInsertRowId
            p.Stat = RowState.Modified
        End If

        C.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the postings of one voucher for one PostType, ordered by sr. The posted account's
    ''' title is joined in as AccName. The table is filled through a data adapter rather than
    ''' DataTable.Load.
    ''' </summary>
    Public Function VoucherPostingSelVcIdID_n_PostType(VcId As Integer, PT As PostEnum)
        Dim q As String = <c>
                                    Select VoucherPosting.PkID,VoucherPosting.FyID,VoucherPosting.PostType,VoucherPosting.VcType,
VoucherPosting.VcDate,VoucherPosting.VcId,VoucherPosting.VcLineID,VoucherPosting.sr,VoucherPosting.AccId,VoucherPosting.amount,
VoucherPosting.Dr,VoucherPosting.Cr,VoucherPosting.RefAccid, account.title as AccName,
VoucherPosting.CustomString1,VoucherPosting.CustomString2,VoucherPosting.isChild
 from VoucherPosting
left join account on VoucherPosting.AccId = account.pkid
where VoucherPosting.VcId=@VcId and PostType=@PostType order by VoucherPosting.sr    </c>
        Dim C As New SQLiteCommand(q, dbConnection)
        C.Parameters.Add("VcId", DbType.Int32).Value = VcId
        C.Parameters.Add("PostType", DbType.Int32).Value = PT
        Dim dt As New DataTable
        Dim a As New SQLiteDataAdapter(C)
        a.Fill(dt)
        C.Dispose()
        a.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Sums amount for one account over VcDate in StartDate..EndDate, with both ends included. No
    ''' matching rows give NULL, which becomes 0.
    ''' </summary>
    Public Function VoucherPostingAccBalByAccID(StartDate As Date, EndDate As Date, AccountID As Integer) As Decimal
        Dim q1 As String = <c>select sum(VoucherPosting.amount) as Amount
 from VoucherPosting 
 where VoucherPosting.VcDate between @StartDate and @EndDate and VoucherPosting.AccId=@AccountID</c>.Value

        Dim C As New SQLiteCommand(q1, dbConnection)
        C.Parameters.Add("StartDate", DbType.String).Value = gbDatabase.SqliteDateFormat(StartDate)
        C.Parameters.Add("EndDate", DbType.String).Value = gbDatabase.SqliteDateFormat(EndDate)
        C.Parameters.Add("AccountID", DbType.Int32).Value = AccountID
        Dim r As Object = C.ExecuteScalar
        C.Dispose()

        If Not IsDBNull(r) Then
            ' The scalar comes back as Object and is converted to the Decimal return type on
            ' return.
            Return r
        End If

        Return 0

    End Function

    ''' <summary>
    ''' Builds the ledger lines of RPT.AccountID for RPT's date range, skipping postings with
    ''' PostType 0. AccountName comes from RefAccID, the other account of each posting, not from
    ''' AccId. Rows are ordered by date, then voucher number.
    ''' </summary>
    Public Function VoucherPostingByRPT(ByRef RPT As gbReport) As DataTable

        Dim sql = "Select VoucherPosting.pkid,  Voucher.PKID as VID, Voucher.VCNumber,VoucherPosting.VcId,VoucherPosting.VcDate,VoucherType.Title as VcTypeName, account.title as AccountName, VoucherPosting.Dr,VoucherPosting.Cr,VoucherPosting.VcType,Voucher.remark " &
                                    " from VoucherPosting " &
                                    " left join Voucher on VoucherPosting.VcId=Voucher.PkID" &
                                    " left join account on VoucherPosting.RefAccID=account.PkID" &
                                    " left join VoucherType on VoucherPosting.VcType=VoucherType.id" &
                                    " where VoucherPosting.PostType<>0 and VoucherPosting.AccId=@AccountID and VoucherPosting.VcDate between @StartDate and @EndDate" &
                                    " order by VoucherPosting.VcDate,Voucher.VCNumber "

        Dim C As New SQLiteCommand(sql, Me.dbConnection)
        C.Parameters.Add("StartDate", DbType.String).Value = gbDatabase.SqliteDateFormat(RPT.StartDate)
        C.Parameters.Add("EndDate", DbType.String).Value = gbDatabase.SqliteDateFormat(RPT.EndDate)
        C.Parameters.Add("AccountID", DbType.Int32).Value = RPT.AccountID

        Dim ds As New DataSet
        ' Constraints are switched off for the same reason as in
        ' VoucherItemProcessByVoucherLineID: rows from the LEFT JOINs can carry nulls, and they
        ' must still load.
        ds.EnforceConstraints = False
        ds.Load(C.ExecuteReader, LoadOption.OverwriteChanges, "")
        C.Dispose()

        Return ds.Tables(0)
    End Function


    Public Function VoucherTypeSelectAll() As DataTable
        Dim C As New SQLiteCommand("Select * from VoucherType order by title", dbConnection)
        Dim dt As New DataTable
        dt.Load(C.ExecuteReader)
        C.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the account row with the given pkid. When no such row exists, Rows(0) throws.
    ''' </summary>
    Public Function AccountByID(id As Integer) As DataRow
        Dim dt As New DataTable
        Dim SQL As String = ""
        SQL = "Select * from account where pkid=@pkid"


        Dim C As New SQLiteCommand(SQL, Me.dbConnection)
        C.Parameters.Add("pkid", DbType.Int32).Value = id
        dt.Load(C.ExecuteReader)
        C.Dispose()
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Both variants list only isDefault = 1 accounts, with their type title joined in. The true
    ''' variant also returns the code column and keeps account types 16 and 17. The default false
    ''' variant excludes those two types and has no code column, so callers must not rely on code in
    ''' that case.
    ''' </summary>
    Public Function AccountSelectAll(Optional IncCustAndWorker As Boolean = False) As DataTable
        Dim dt As New DataTable
        Dim SQL As String = ""
        If IncCustAndWorker = True Then
            SQL = "Select account.PkiD,account.title,account.code,account.acctype,account.GroupNature ,acctypes.title as AccTypeName from account left join acctypes on account.acctype=acctypes.id where account.isDefault=1 order by account.title "
        Else
            SQL = "Select account.PkiD,account.title,account.acctype ,account.GroupNature,acctypes.title as AccTypeName from account left join acctypes on account.acctype=acctypes.id where account.isDefault=1 and account.acctype <>16 and account.acctype <> 17 order by account.title"
        End If

        Dim C As New SQLiteCommand(SQL, Me.dbConnection)
        dt.Load(C.ExecuteReader)
        C.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Replaces the caller's DataSource variable with a new table of the accounts of type tp.
    ''' </summary>
    Public Sub AccountByTypeID(tp As AccTypesEnum, ByRef DataSource As Object)
        Dim d1 = <c>
select * from account where  acctype=@acctype
                            </c>.Value
        Dim C As New SQLiteCommand(d1, Me.dbConnection)
        C.Parameters.Add("acctype", DbType.Int32).Value = tp
        Dim dt As New DataTable
        dt.Load(C.ExecuteReader)
        DataSource = dt
        C.Dispose()

    End Sub

    ''' <summary>
    ''' Refills the caller's existing table in place, so objects already bound to it see the new
    ''' rows.
    ''' </summary>
    Public Sub AccountByTypeID(tp As AccTypesEnum, ByRef tbl As DataTable)
        Dim d1 = <c>
select * from account where  acctype=@acctype
                            </c>.Value
        Dim C As New SQLiteCommand(d1, Me.dbConnection)
        C.Parameters.Add("acctype", DbType.Int32).Value = tp
        ' Clearing first keeps rows from an earlier call from staying alongside the newly loaded
        ' ones.
        tbl.Clear()
        tbl.Load(C.ExecuteReader)
        C.Dispose()

    End Sub

    Public Function AccountByTypeID(ByVal ParamArray tp() As AccTypeIDEnum) As DataTable
        ' Each enum value becomes the text of its integer, so a value 16 becomes "16", and the
        ' string overload below does the query.
        Return AccountByTypeID(Array.ConvertAll(tp, Function(t) CStr(CInt(t))))
    End Function
    ''' <summary>
    ''' Returns the accounts whose acctype is any of the given values. One parameter is created per
    ''' value, because a single parameter cannot stand for an IN list.
    ''' </summary>
    Public Function AccountByTypeID(ByVal tp() As String) As DataTable
        Dim dt As New DataTable
        Dim d1 = <c>
select * from account where  acctype in (@acctype)
                            </c>.Value

        Dim names As New List(Of String)
        For i As Integer = 0 To tp.Length - 1
            names.Add("@acctype" & i)
        Next
        ' The single @acctype placeholder is replaced by one name per value. For tp = {"16", "17"}
        ' the clause becomes "in (@acctype0,@acctype1)", and the loop below binds acctype0 = "16"
        ' and acctype1 = "17".
        d1 = d1.Replace("@acctype", Join(names.ToArray(), ","))
        Dim C As New SQLiteCommand(d1, Me.dbConnection)
        For i As Integer = 0 To tp.Length - 1
            C.Parameters.Add("acctype" & i, DbType.Int32).Value = tp(i)
        Next
        dt.Load(C.ExecuteReader)
        C.Dispose()
        Return dt
    End Function



End Class
End Namespace
