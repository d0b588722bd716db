Imports System.Data.SQLite
Imports QUATATIX.bradeRix.Common
Imports System.Runtime.CompilerServices
Imports VoucherItem = QUATATIX.bradeRix.VoucherItem
Imports VoucherItemMsr = QUATATIX.bradeRix.VoucherItemMsr
Imports VoucherItemAttachment = QUATATIX.bradeRix.VoucherItemAttachment


Namespace bradeRix
Partial Public Class gbDatabase

#Region "System Reports Tree"
    ''' <summary>
    ''' Returns every SystemReport row with all its columns as the schema defines them. There is no
    ''' ORDER BY, so row order is whatever SQLite yields.
    ''' </summary>
    Public Function SystemReportSelectAll() As DataTable
        Dim sql As String = "Select * from SystemReport"
        Dim cmd As New SQLiteCommand(sql, dbConnection)
        Dim dt = New DataTable()
        dt.Load(cmd.ExecuteReader())
        cmd.Dispose()
        Return dt

    End Function

#End Region


#Region " Tax Class "

    Public Sub TaxClassToDB()

    End Sub
    ''' <summary>
    ''' Lists every tax class sorted by title, with all columns of the taxclass table.
    ''' </summary>
    Public Function TaxCLassSelectAll() As DataTable
        Dim sql As String = "Select * from taxclass  order by  title"
        Dim cmd As New SQLiteCommand(sql, dbConnection)
        Dim dt = New DataTable()
        dt.Load(cmd.ExecuteReader())
        cmd.Dispose()
        Return dt
    End Function
#End Region

#Region " Unit "

    ''' <summary>
    ''' Chooses the statement from u.Stat. RowAdded inserts a unit with only its title, and
    ''' RowEdited rewrites the title of the row whose id is u.id.
    ''' </summary>
    Public Sub UnitsUpdate(ByVal u As unit)
        Dim Sql As String = ""
        Select Case u.Stat
            Case RowState.RowAdded
                Sql = "Insert into unit (title) values(@title)"
            Case RowState.RowEdited
                Sql = "Update unit set title=@title where id=@id"

        End Select
        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        ' Only an edit binds id. The insert text has no @id, and SQLite assigns the key.
        If u.Stat = RowState.RowEdited Then
            cmd.Parameters.Add("id", DbType.Int32).Value = u.id

        End If

        ' Title is bound in both cases, because both statements use it.
        cmd.Parameters.Add("title", DbType.String).Value = u.title
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        ' The new key comes from the shared connection's LastInsertRowId. It must be read right
        ' after this insert and before any other insert runs on dbConnection, or it would belong
        ' to that other row.
        If u.Stat = RowState.RowAdded Then
            u.id = dbConnection.LastInsertRowId
        End If


    End Sub
    ''' <summary>
    ''' Returns the first row whose id matches. With no such unit the table is empty, and Rows(0)
    ''' throws instead of returning Nothing.
    ''' </summary>
    Public Function UnitSelectByID(ByVal Id As Integer) As DataRow
        Dim sql As String = "Select * from unit where id=@id"
        Dim cmd As New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add("id", DbType.Int32).Value = Id
        Dim dt = New DataTable()
        dt.Load(cmd.ExecuteReader())
        cmd.Dispose()
        Return dt.Rows(0)
    End Function
    ''' <summary>
    ''' Every unit sorted by title.
    ''' </summary>
    Public Function UnitsSelect() As DataTable
        Dim sql As String = "Select * from unit order by title"
        Dim cmd As New SQLiteCommand(sql, dbConnection)
        Dim dt = New DataTable()
        dt.Load(cmd.ExecuteReader())
        cmd.Dispose()
        Return dt
    End Function
    Public Sub UnitDelete(ByVal Id As Integer)
        Dim Sql As String = ""
        ' Any exception raised while building or running the delete is replaced by a gbException
        ' with a fixed message. The caller does not get the SQLite error text or the original
        ' exception.
        Try
            Sql = "Delete from unit where id=@id"

            Dim cmd As New SQLiteCommand(Sql, dbConnection)
            cmd.Parameters.Add("id", DbType.Int32).Value = Id
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            Throw New gbException("Unable to execute this action!", "")
        End Try

    End Sub
#End Region

#Region "User"
    ''' <summary>
    ''' ID is passed ByRef but only read. Because it is an Integer, ID.ToString always yields a
    ''' plain number, which is placed in the WHERE clause. Rows(0) throws when no user has that id.
    ''' </summary>
    Public Function UserSelectByID(ByRef ID As Integer) As DataRow

        Dim sql As String = "Select * from User where id=" & ID.ToString
        Dim cmd As New SQLiteCommand(sql, dbConnection)

        Dim dt = New DataTable()
        dt.Load(cmd.ExecuteReader())
        cmd.Dispose()


        Return dt.Rows(0)

    End Function
    ''' <summary>
    ''' Every user row with every column, in no set order.
    ''' </summary>
    Public Function UsersSelectAll() As DataTable
        Dim sql As String = "Select * from User"
        Dim cmd As New SQLiteCommand(sql, dbConnection)

        Dim dt = New DataTable()
        dt.Load(cmd.ExecuteReader())
        cmd.Dispose()


        Return dt

    End Function
    ''' <summary>
    ''' Chooses insert, update or delete from usr.Stat. All six values are bound in every case, so
    ''' the delete statement is given parameters its text does not name.
    ''' </summary>
    Public Sub UserUpdateToDB(ByRef usr As user)
        Dim Sql As String = ""
        Select Case usr.Stat
            Case RowState.RowAdded
                ' Assigning the XML literal to a String yields its text content, so the SQL is the
                ' element's inner text.
                Sql = <c>Insert into User  (title,email ,mobile,pwd,isAdmin) values(@title,@email ,@mobile,@pwd,@isAdmin)</c>
            Case RowState.RowEdited
                Sql = <c>Update User set title=@title, email=@email , mobile=@mobile, pwd=@pwd, isAdmin=@isAdmin where id=@id</c>
            Case RowState.RowDeleted
                Sql = "Delete from User where id=@id "

        End Select

        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        cmd.Parameters.Add("id", DbType.Int32).Value = usr.id
        cmd.Parameters.Add("title", DbType.String).Value = usr.title
        cmd.Parameters.Add("email", DbType.String).Value = usr.email
        cmd.Parameters.Add("mobile", DbType.String).Value = usr.mobile
        cmd.Parameters.Add("pwd", DbType.String).Value = usr.pwd
        cmd.Parameters.Add("isAdmin", DbType.Int32).Value = usr.isAdmin
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
            ' After an insert the object gets the new key from LastInsertRowId and is switched to
            ' RowEdited. A later save of the same object then updates this row instead of
            ' inserting a second one.
            If usr.Stat = RowState.RowAdded Then

                usr.id = dbConnection.LastInsertRowId
                usr.Stat = RowState.RowEdited
            End If
        Catch ex As Exception
            ' The failure is rethrown as a gbException that keeps only the message. The original
            ' exception and its stack are not attached.
            Throw New gbException(ex.Message, "")
        End Try


    End Sub
    ''' <summary>
    ''' returns 1 if email matches 2 if mobile matches and 3 if not match
    ''' </summary>
    Public Function UserAuth(ByVal Uid As String, ByVal Pwd As String, ByRef usr As user) As Integer
        ' Two lookups run in a fixed order. Uid is first tried as an email, then as a mobile
        ' number, each time with the same password. The first one that finds a row decides the
        ' return value: 1 for email, 2 for mobile.
        Dim Sql As String = "Select * from User where email=@email and pwd=@pwd"

        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        cmd.Parameters.Add("email", DbType.String).Value = Uid
        cmd.Parameters.Add("mobile", DbType.String).Value = Uid
        cmd.Parameters.Add("pwd", DbType.String).Value = Pwd

        Dim r As SQLiteDataReader
        r = cmd.ExecuteReader
        ' Read moves to the first row. HasRows then tells whether any user matched, and when
        ' several match, only the first row's values fill usr.
        r.Read()
        If r.HasRows Then
            usr = New user
            usr.id = r.Item("id")
            usr.title = r.Item("title")
            ' A null email, mobile or pwd becomes an empty string. title and isAdmin are read as
            ' stored.
            usr.email = If(IsDBNull(r.Item("email")), "", r.Item("email"))
            usr.mobile = If(IsDBNull(r.Item("mobile")), "", r.Item("mobile"))
            usr.isAdmin = r.Item("isAdmin")
            usr.pwd = If(IsDBNull(r.Item("pwd")), "", r.Item("pwd"))
            ' Marked RowEdited so that passing this usr to UserUpdateToDB updates the existing
            ' row.
            usr.Stat = RowState.RowEdited
            r.Close()
            cmd.Dispose()
            Return 1
        End If
        r.Close()
        cmd.Dispose()

        ' The second lookup runs only when the email query found nothing. It matches Uid against
        ' mobile with the same password.
        Sql = "Select * from User where mobile=@mobile and pwd=@pwd"

        cmd = New SQLiteCommand(Sql, dbConnection)
        cmd.Parameters.Add("email", DbType.String).Value = Uid
        cmd.Parameters.Add("mobile", DbType.String).Value = Uid

        cmd.Parameters.Add("pwd", DbType.String).Value = Pwd
        r = cmd.ExecuteReader
        r.Read()
        If r.HasRows Then
            usr = New user
            usr.id = r.Item("id")
            usr.title = r.Item("title")
            usr.email = If(IsDBNull(r.Item("email")), "", r.Item("email"))
            usr.mobile = If(IsDBNull(r.Item("mobile")), "", r.Item("mobile"))
            usr.isAdmin = r.Item("isAdmin")
            usr.pwd = If(IsDBNull(r.Item("pwd")), "", r.Item("pwd"))
            usr.Stat = RowState.RowEdited
            r.Close()
            cmd.Dispose()
            Return 2
        End If
        r.Close()
        cmd.Dispose()

        ' Neither lookup matched. usr is left exactly as the caller passed it.
        Return 3
    End Function

#End Region

#Region " Voucher "


    ''' <summary>
    ''' Saves one voucher line according to itm.Stat. Inserts and edits write all the listed
    ''' columns; a delete needs only PkID.
    ''' </summary>
    Public Sub VoucherItemToDB(ByRef itm As VoucherItem)
        Dim Sql = ""


        Select Case itm.Stat
            Case RowState.RowAdded
                Sql = <c>insert into VoucherItem
(FyId,VcType,VoucherId,VoucherDate,ItemId,UnitId,price,isService,taxId,taxrate,TaxAmount,discRate,discAmunt,SubAmount,
LineTotal,qnt,IQnt,OQnt,LineSr,remark,isCompleted,msrFrmID,isDelivered,DeliveredDate,DefaultRevenueAcc,DefaultExpenseAcc
,TrialDate,TrialDone,MsrBookID,DeliveryDate,isUrgent,DelDuration
)values(
@FyId,@VcType,@VoucherId,@VoucherDate,@ItemId,@UnitId,@price,@isService,@taxId,@taxrate,@TaxAmount,@discRate,@discAmunt,
@SubAmount,@LineTotal,@qnt,@IQnt,@OQnt,@LineSr,@remark,@isCompleted,@msrFrmID,@isDelivered,@DeliveredDate,@DefaultRevenueAcc,@DefaultExpenseAcc,
@TrialDate,@TrialDone,@MsrBookID,@DeliveryDate,@isUrgent,@DelDuration
) </c>
            Case RowState.RowEdited

                Sql = <c>Update VoucherItem set FyId=@FyId,VcType=@VcType,VoucherId=@VoucherId,VoucherDate=@VoucherDate,ItemId=@ItemId,UnitId=@UnitId,
price=@price,isService=@isService,taxId=@taxId,taxrate=@taxrate,TaxAmount=@TaxAmount,discRate=@discRate,discAmunt=@discAmunt,
SubAmount=@SubAmount,LineTotal=@LineTotal,qnt=@qnt,IQnt=@IQnt,OQnt=@OQnt,LineSr=@LineSr,remark=@remark,
isCompleted=@isCompleted,msrFrmID=@msrFrmID,isDelivered=@isDelivered,DeliveredDate=@DeliveredDate,
DefaultRevenueAcc=@DefaultRevenueAcc,DefaultExpenseAcc=@DefaultExpenseAcc,TrialDate=@TrialDate,TrialDone=@TrialDone,MsrBookID=@MsrBookID,
DeliveryDate=@DeliveryDate,isUrgent=@isUrgent,DelDuration=@DelDuration
 where PkID=@PkID 
</c>
            Case RowState.RowDeleted
                Sql = <c>Delete  from VoucherItem where PkID=@PkID</c>

        End Select
        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        ' PkID is bound only for statements that target an existing row. Inserts get their key
        ' from SQLite.
        If itm.Stat = RowState.RowDeleted Or itm.Stat = RowState.RowEdited Then
            cmd.Parameters.Add("PkID", DbType.Int32).Value = itm.PkID
        End If
        If itm.Stat = RowState.RowAdded Or itm.Stat = RowState.RowEdited Then

            cmd.Parameters.Add("FyId", DbType.Int32).Value = itm.FyId
            cmd.Parameters.Add("VcType", DbType.Int32).Value = itm.VcType
            cmd.Parameters.Add("VoucherId", DbType.Int32).Value = itm.VoucherId
            ' Dates are stored as strings from SqliteDateFormat, the same format the period
            ' queries use, so range filters compare them as text.
            cmd.Parameters.Add("VoucherDate", DbType.String).Value = SqliteDateFormat(itm.VoucherDate)
            cmd.Parameters.Add("ItemId", DbType.Int32).Value = itm.ItemId
            cmd.Parameters.Add("UnitId", DbType.Int32).Value = itm.UnitId
            cmd.Parameters.Add("price", DbType.Decimal).Value = itm.price
            cmd.Parameters.Add("isService", DbType.Int32).Value = itm.isService
            cmd.Parameters.Add("taxId", DbType.Int32).Value = itm.taxId
            cmd.Parameters.Add("taxrate", DbType.Decimal).Value = itm.taxrate
            cmd.Parameters.Add("TaxAmount", DbType.Decimal).Value = itm.TaxAmount
            cmd.Parameters.Add("discRate", DbType.Decimal).Value = itm.discRate
            cmd.Parameters.Add("discAmunt", DbType.Decimal).Value = itm.discAmunt
            cmd.Parameters.Add("SubAmount", DbType.Decimal).Value = itm.SubAmount
            cmd.Parameters.Add("LineTotal", DbType.Decimal).Value = itm.lineTotal
            cmd.Parameters.Add("qnt", DbType.Decimal).Value = itm.qnt
            cmd.Parameters.Add("IQnt", DbType.Decimal).Value = itm.IQnt
            cmd.Parameters.Add("OQnt", DbType.Decimal).Value = itm.OQnt
            cmd.Parameters.Add("LineSr", DbType.Int32).Value = itm.LineSr
            cmd.Parameters.Add("remark", DbType.String).Value = itm.remark
            cmd.Parameters.Add("isCompleted", DbType.Int32).Value = itm.isCompleted
            cmd.Parameters.Add("msrFrmID", DbType.Int32).Value = Nothing
            cmd.Parameters.Add("isDelivered", DbType.Int32).Value = itm.isDelivered
            cmd.Parameters.Add("DeliveredDate", DbType.String).Value = SqliteDateFormat(itm.DeliveredDate)
            cmd.Parameters.Add("DefaultRevenueAcc", DbType.Int32).Value = itm.DefaultRevenueAcc
            cmd.Parameters.Add("DefaultExpenseAcc", DbType.Int32).Value = itm.DefaultExpenseAcc
            cmd.Parameters.Add("TrialDate", DbType.String).Value = SqliteDateFormat(itm.TrialDate)
            cmd.Parameters.Add("TrialDone", DbType.Single).Value = itm.TrialDone
            cmd.Parameters.Add("MsrBookID", DbType.Int32).Value = itm.MsrBookID
            cmd.Parameters.Add("DeliveryDate", DbType.String).Value = SqliteDateFormat(itm.DeliveryDate)
            cmd.Parameters.Add("isUrgent", DbType.Int32).Value = itm.isUrgent
            cmd.Parameters.Add("DelDuration", DbType.Int32).Value = itm.DelDuration
        End If
        ' Runs the chosen statement. The insert branch below relies on LastInsertRowId still
        ' belonging to this statement.
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        ' After an insert the line takes the new key and is switched to RowEdited, so the next
        ' save updates it.
        If itm.Stat = RowState.RowAdded Then
            itm.PkID = dbConnection.LastInsertRowId
            itm.Stat = RowState.RowEdited
        End If
        cmd.Dispose()
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Returns all lines of one voucher with item, unit and tax titles. The tax title is reached in
    ''' two steps: VoucherItem.taxID points to an account row, and that account's TaxClassID points
    ''' to TaxClass. A missing link leaves those columns null. There is no ORDER BY, so LineSr is
    ''' returned but rows are not sorted by it.
    ''' </summary>
    Public Function VoucherItemByVoucherId(ByVal VoucherId As Long) As DataTable
        Dim Sql As String = <c>Select VoucherItem.PkID,VoucherItem.FyId,VoucherItem.VcType,
VoucherItem.VoucherId,VoucherItem.VoucherDate,
VoucherItem.ItemId,VoucherItem.UnitId,VoucherItem.TrialDate,VoucherItem.TrialDone,VoucherItem.price,VoucherItem.isService,VoucherItem.taxId,VoucherItem.TaxRate,
VoucherItem.TaxAmount,VoucherItem.discRate,VoucherItem.discAmunt,VoucherItem.SubAmount,VoucherItem.LineTotal,
VoucherItem.qnt,VoucherItem.IQnt,VoucherItem.OQnt,VoucherItem.LineSr,VoucherItem.remark,
VoucherItem.isCompleted,VoucherItem.msrFrmID,VoucherItem.MsrBookID,VoucherItem.isDelivered,
VoucherItem.DeliveredDate,VoucherItem.DefaultRevenueAcc,VoucherItem.DefaultExpenseAcc,
Item.title as ItemName,Unit.title as UnitName,TaxClass.title as TaxName,account.TaxClassID 
from VoucherItem
 left join item on VoucherItem.ItemId=item.pkid
 left join unit on VoucherItem.UnitId=unit.id
 left join account on VoucherItem.taxID=account.pkid
 left join TaxClass on account.TaxClassID=TaxClass.id

  where VoucherId=@VoucherId </c>

        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        cmd.Parameters.Add("VoucherId", DbType.Int64).Value = VoucherId

        Dim dt As New DataTable()
        ' Gives the table a non-empty name, which DataTable XML serialization such as WriteXml
        ' needs.
        dt.TableName = "voucher"
        dt.Load(cmd.ExecuteReader)
        cmd.Dispose()


        Return dt

    End Function

    ''' <summary>
    ''' Same pattern as the other savers. Stat picks the statement, id is bound for edits and
    ''' deletes, field values are bound for inserts and edits, and an insert records the new key.
    ''' </summary>
    Public Sub VoucherItemAttachmentToDB(ByRef ath As VoucherItemAttachment)
        Dim Sql As String = ""
        Select Case ath.Stat
            Case RowState.RowAdded


                Sql = <c>Insert into VoucherItemAttachment (atype,VoucherLineId,path,cat_file_id,VoucherID,print_in_report,remark)
values(@atype,@VoucherLineId,@path,@cat_file_id,@VoucherID,@print_in_report,@remark)</c>
            Case RowState.RowEdited
                Sql = <c>Update VoucherItemAttachment  set atype=@atype,VoucherLineId=@VoucherLineId,path=@path,cat_file_id=@cat_file_id,
VoucherID=@VoucherID,print_in_report=@print_in_report,remark=@remark where id=@id</c>

            Case RowState.RowDeleted
                Sql = <c>Delete from VoucherItemAttachment where id=@id</c>

        End Select
        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        If ath.Stat = RowState.RowEdited Or ath.Stat = RowState.RowDeleted Then
            cmd.Parameters.Add("id", DbType.Int32).Value = ath.id

        End If
        If ath.Stat = RowState.RowEdited Or ath.Stat = RowState.RowAdded Then
            cmd.Parameters.Add("atype", DbType.Int32).Value = ath.atype
            cmd.Parameters.Add("VoucherID", DbType.Int32).Value = ath.VoucherID
            cmd.Parameters.Add("VoucherLineId", DbType.Int32).Value = ath.VoucherLineId
            cmd.Parameters.Add("path", DbType.String).Value = ath.path
            cmd.Parameters.Add("cat_file_id", DbType.Int32).Value = ath.cat_file_id
            cmd.Parameters.Add("print_in_report", DbType.Int32).Value = ath.print_in_report
            cmd.Parameters.Add("remark", DbType.String).Value = ath.Remark


        End If
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        ' After the insert the attachment is switched to RowEdited and given LastInsertRowId, so
        ' saving it again issues an UPDATE.
        If ath.Stat = RowState.RowAdded Then
            ath.Stat = RowState.RowEdited
            ath.id = dbConnection.LastInsertRowId
        End If
    End Sub

    ''' <summary>
    ''' At least one id must be above zero. When both are, the VoucherLineId query and parameter
    ''' replace the VoucherID ones because that block runs last. OnlyPrintAllowed adds the
    ''' print_in_report=1 filter in either branch.
    ''' </summary>
    Public Function VoucherItemAttachmentSelect(Optional ByVal VoucherID As Integer = 0,
                                                Optional ByVal VoucherLineId As Integer = 0,
                                                Optional ByVal OnlyPrintAllowed As Boolean = False) As DataTable
        Dim sql As String = ""
        Dim param As SQLiteParameter = Nothing
        If VoucherID > 0 Then
            sql = <c>
Select * from VoucherItemAttachment where VoucherID=@VoucherID
    </c>
            ' Appending works because the literal's text ends in whitespace after @VoucherID. For
            ' example, the WHERE clause becomes "VoucherID=@VoucherID and print_in_report=1".
            If OnlyPrintAllowed Then sql = sql & " and print_in_report=1"
            param = New SQLiteParameter("VoucherID", DbType.Int32)
            param.Value = VoucherID
        End If
        If VoucherLineId > 0 Then
            If OnlyPrintAllowed Then
                sql = <c>
Select * from VoucherItemAttachment where VoucherLineId=@VoucherLineId and print_in_report=1
    </c>
            Else
                sql = <c>
Select * from VoucherItemAttachment where VoucherLineId=@VoucherLineId
    </c>

            End If

            param = New SQLiteParameter("VoucherLineId", DbType.Int32)
            param.Value = VoucherLineId
        End If

        Dim cmd As New SQLiteCommand(sql, dbConnection)
        cmd.Parameters.Add(param)
        Dim ds As New DataSet
        ' Constraints are turned off so the loaded rows cannot raise a ConstraintException against
        ' key or non-null flags the reader reports.
        ds.EnforceConstraints = False

        ds.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, New String() {""})
        cmd.Dispose()

        ' Copy returns a new table with the same schema and rows that is not part of ds.
        Return ds.Tables(0).Copy
    End Function

    ''' <summary>
    ''' Saves one measurement answer according to o.Stat, following the same id and field binding
    ''' split as the other savers.
    ''' </summary>
    Public Sub VoucherItemMsrToDB(ByRef o As VoucherItemMsr)
        Dim Sql As String = ""
        Select Case o.Stat
            Case RowState.RowAdded
                Sql = <c>Insert into VoucherItemMsr (VoucherID,VoucherLineId,quesid,answervalue)values(@VoucherID,@VoucherLineId,@quesid,@answervalue)</c>

            Case RowState.RowEdited
                Sql = <c>Update VoucherItemMsr set VoucherID=@VoucherID,VoucherLineId=@VoucherLineId,quesid=@quesid,answervalue=@answervalue where id=@id</c>

            Case RowState.RowDeleted
                Sql = <c>Delete from VoucherItemMsr  where id=@id</c>

        End Select

        Dim cmd As New SQLiteCommand(Sql, dbConnection)

        If o.Stat = RowState.RowEdited Or o.Stat = RowState.RowDeleted Then cmd.Parameters.Add("id", DbType.Int32).Value = o.id
        If o.Stat = RowState.RowAdded Or o.Stat = RowState.RowEdited Then
            cmd.Parameters.Add("VoucherID", DbType.Int32).Value = o.VoucherID
            cmd.Parameters.Add("VoucherLineId", DbType.Int32).Value = o.VoucherLineId
            cmd.Parameters.Add("quesid", DbType.Int32).Value = o.quesid
            cmd.Parameters.Add("answervalue", DbType.String).Value = o.answervalue

        End If
        Try
            cmd.ExecuteNonQuery()
            cmd.Dispose()


            ' An inserted answer takes its new key and becomes RowEdited, so a repeat save updates
            ' that row.
            If o.Stat = RowState.RowAdded Then
                o.id = dbConnection.LastInsertRowId
                o.Stat = RowState.RowEdited
            End If

        Catch ex As SQLiteException
            cmd.Dispose()
            Throw New gbException(ex.Message, "")
        End Try


    End Sub
    ''' <summary>
    ''' Gives one row per question of the form, ordered by sr, with the form title repeated on each
    ''' row. Because the query starts from msrfrmques, a form with no questions returns an empty
    ''' table, and a question whose form row is missing has a null title.
    ''' </summary>
    Public Function MeasurementFormPreviewData(ByVal msrfrmid As Integer) As DataTable
        Dim Sql As String = <c>
                                    Select msrfrms.title, msrfrmques.title as ques , msrfrmques.defaultopts, msrfrmques.remark
from msrfrmques
left join msrfrms on msrfrmques.msrfrmid= msrfrms.id
where msrfrmques.msrfrmid=@msrfrmid
order by msrfrmques.sr
                                </c>
        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        cmd.Parameters.Add("msrfrmid", DbType.Int32).Value = msrfrmid

        Dim dt As New DataTable
        dt.Load(cmd.ExecuteReader)
        cmd.Dispose()

        Return dt
    End Function

    ''' <summary>
    ''' The same precedence as the attachment query applies: a positive VoucherLineId overrides
    ''' VoucherID. Question columns are null when an answer's quesid has no question row. Rows are
    ''' not ordered.
    ''' </summary>
    Public Function VoucherItemMsr(Optional ByVal VoucherID As Integer = 0, Optional ByVal VoucherLineId As Integer = 0) As DataTable
        Dim Sql As String = ""
        Dim prm As SQLiteParameter = Nothing
        If VoucherID > 0 Then
            Sql = <c>
                                   Select VoucherItemMsr.id, VoucherItemMsr.VoucherID,VoucherItemMsr.VoucherLineId,VoucherItemMsr.quesid,
VoucherItemMsr.answervalue ,msrfrmques.title as Question,msrfrmques.defaultopts,msrfrmques.remark from VoucherItemMsr
left join msrfrmques on VoucherItemMsr.quesid=msrfrmques.id
 where VoucherItemMsr.VoucherID=@VoucherID 
                                </c>
            prm = New SQLiteParameter("VoucherID", DbType.Int32)
            prm.Value = VoucherID
        End If

        If VoucherLineId > 0 Then
            Sql = <c>
                                   Select VoucherItemMsr.id, VoucherItemMsr.VoucherID,VoucherItemMsr.VoucherLineId,VoucherItemMsr.quesid,
VoucherItemMsr.answervalue ,msrfrmques.title as Question,msrfrmques.defaultopts,msrfrmques.remark from VoucherItemMsr
left join msrfrmques on VoucherItemMsr.quesid=msrfrmques.id
 where  VoucherItemMsr.VoucherLineId=@VoucherLineId
                                </c>
            prm = New SQLiteParameter("VoucherLineId", DbType.Int32)
            prm.Value = VoucherLineId
        End If

        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        cmd.Parameters.Add(prm)
        Dim dt As New DataTable
        dt.Load(cmd.ExecuteReader)
        cmd.Dispose()

        Return dt
    End Function

    ''' <summary>
    ''' Returns the form's question rows ordered by sr. PriviousMsrSelect uses it when no earlier
    ''' record applies. Unlike VoucherItemMs_ByVoucherLineId, the result has the question table's
    ''' own columns and no joined answervalue.
    ''' </summary>
    Public Function VoucherItemMs_ByMsrFrmID(ByVal msrfrmid As Integer) As DataTable
        Dim Sql As String = "Select * from msrfrmques where msrfrmid=@msrfrmid order by sr"
        Dim cmd As New SQLiteCommand(Sql, dbConnection)
        cmd.Parameters.Add("msrfrmid", DbType.Int32).Value = msrfrmid

        Dim dt As New DataTable
        dt.Load(cmd.ExecuteReader)
        cmd.Dispose()

        Return dt
    End Function

#End Region

End Class
End Namespace
