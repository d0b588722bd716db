' Provides the SQLite data layer for accounts, workers, items, print settings and the folder
' workspace, all through the one shared dbConnection. The constructor stores the startup path, and
' GetWorkSpace prefixes it to every folder and to the database file. On first run,
' CreateDatabaseIfNotExsits builds the folders, creates the file, connects, runs the schema and
' seeds the rows. Most reads load a command's results into a DataTable and dispose the command,
' while writes bind typed parameters. BeginTransaction, CommitTransaction and RollbackTransaction
' share the Tran field, so each commit or rollback must follow its own begin.
Imports System.Data.SQLite
Imports QUATATIX.bradeRix.Common

Namespace bradeRix
Partial Public Class gbDatabase
    ''' <summary>
    ''' Set only by the constructor; every path GetWorkSpace returns, including the database file,
    ''' is built on it.
    ''' </summary>
    Private AppPathStartupPath As String

    ''' <summary>
    ''' Shared by every query and write method here; ConnectDatabase must have opened it before any
    ''' of them runs.
    ''' </summary>
    Public dbConnection As SQLiteConnection
    ''' <summary>
    ''' Holds the transaction from BeginTransaction so that CommitTransaction and
    ''' RollbackTransaction can end it.
    ''' </summary>
    Public Tran As SQLiteTransaction
    Public Function AccountByTypeID(tp() As String, Optional isTaxAccount As Boolean = False) As DataTable
        Dim xelem = <c>
select account.PkId,account.title,account.taxrate,TaxClass.title as TaxClassName from account
left join TaxClass on account.TaxClassID = TaxClass.id where  acctype in (@acctype)

                            </c>
        Dim csql As String = xelem.Value
        Dim prmNames(tp.Length - 1) As String
        For idx As Integer = 0 To tp.Length - 1
            prmNames(idx) = "@acctype" & idx
        Next
        ' The SQL text holds @acctype exactly once, so Replace inserts the joined name list in one
        ' place only.
        csql = csql.Replace("@acctype", String.Join(",", prmNames))
        Dim SqlCommand As New SQLiteCommand(csql, dbConnection)
        For idx As Integer = 0 To tp.Length - 1
            ' Each value is bound under the same numbered name that was spliced into the text,
            ' pairing index idx in both loops.
            SqlCommand.Parameters.AddWithValue(prmNames(idx), tp(idx))
        Next
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Deletes the account row and then every VoucherPosting row with that AccId, as two separate
    ''' statements. They run inside a transaction only if the caller has begun one. Any exception
    ''' from either statement is replaced by a gbException with a generic message, so the caller
    ''' does not receive the underlying SQLite detail.
    ''' </summary>
    Public Sub AccountDeleteByID(pkid As Long)
        Try
            Dim xelem = <c> delete from  account where pkid=@pkid</c>
            Dim csql As String = xelem.Value
            Dim SqlCommand As New SQLiteCommand(csql, dbConnection)
            ' The name is given without the @ prefix, as in the other methods here, and it binds
            ' to @pkid in the text.
            SqlCommand.Parameters.Add("pkid", DbType.Int32).Value = pkid
            SqlCommand.ExecuteNonQuery()
            SqlCommand.Dispose()

            xelem = <c> delete from  VoucherPosting  where AccId=@pkid</c>
            csql = xelem.Value
            SqlCommand = New SQLiteCommand(csql, dbConnection)
            SqlCommand.Parameters.Add("pkid", DbType.Int32).Value = pkid
            SqlCommand.ExecuteNonQuery()
            SqlCommand.Dispose()
        Catch ex As Exception
            Throw New gbException("Unable to execute this action!", "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns only accounts whose StatusTag is 1, of any acctype, ordered by title. The left join
    ''' adds PrvVisitDate, which is null when there is no visit row. An account with several
    ''' PreviousVisits rows appears once per row.
    ''' </summary>
    Public Function CustomersSelect() As DataTable
        Dim xelem = <c>

Select account.PkID,account.title,account.company,account.mobile,account.email,account.code,account.acctype,
account.address,account.contact,account.imageid,account.honorific,account.gender,account.dob,PreviousVisits.PrvVisitDate from account
left join PreviousVisits on account.pkid =PreviousVisits.A_AccId
 where account.StatusTag=1  order by account.title
                                </c>
        Dim csql As String = xelem.Value
        Dim SqlCommand As New SQLiteCommand(csql, dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' O.Stat chooses the statement. Only NewRow and UpdateRow build SQL here. After a successful
    ''' run, the row is UpdateRow, so a second save updates it, and a new row also gets its PkId
    ''' back through O.
    ''' </summary>
    Public Sub AccountToDB(ByRef O As account)
        Dim csql As String = ""
        Select Case O.Stat
            Case RowState.NewRow

                Dim xelem = <c>
                Insert into account
(code,acctype,catid,gender,honorific,maritalstatus,title,address,contact,mobile,email,dob,remark,imageid,
CountryId,StateId,CityId,StatusTag,Company,custom1,custom2,custom3,custom4,custom5,
AllowedDiscount,CreditLimit,CreditDays,MngBB,preferred_PL_ID,TaxRate,TaxClassID,isDefault,GroupNature,ReadOnly,BankName,BankAccountNumber,BankCode)
values
(@code,@acctype,@catid,@gender,@honorific,@maritalstatus,@title,@address,@contact,@mobile,@email,@dob,@remark,@imageid,
@CountryId,@StateId,@CityId,@StatusTag,@company,@custom1,@custom2,@custom3,@custom4,@custom5,
@AllowedDiscount,@CreditLimit,@CreditDays,@MngBB,@preferred_PL_ID,@TaxRate,@TaxClassID,@isDefault,@GroupNature,@ReadOnly,@BankName,@BankAccountNumber,@BankCode)
              </c>
                csql = xelem.Value

            Case RowState.UpdateRow
                Dim xelem = <c>
                Update account
set code=@code,acctype=@acctype,catid=@catid,gender=@gender,honorific=@honorific,maritalstatus=@maritalstatus,
title=@title,address=@address,contact=@contact,mobile=@mobile,email=@email,dob=@dob,remark=@remark,imageid=@imageid,
CountryId=@CountryId,StateId=@StateId,CityId=@CityId,StatusTag=@StatusTag,company=@company,
custom1=@custom1,custom2=@custom2,custom3=@custom3,custom4=@custom4,custom5=@custom5,AllowedDiscount=@AllowedDiscount,
CreditLimit=@CreditLimit,CreditDays=@CreditDays,MngBB=@MngBB,preferred_PL_ID=@preferred_PL_ID,TaxRate=@TaxRate,
TaxClassID=@TaxClassID,isDefault=@isDefault,GroupNature=@GroupNature,ReadOnly=@ReadOnly,BankName=@BankName,BankAccountNumber=@BankAccountNumber,BankCode=@BankCode
 where PkId=@PkId
              </c>
                csql = xelem.Value



        End Select
        Dim SqlCommand As New SQLiteCommand(csql, dbConnection)
        ' Only the update text filters on @PkId. The insert names no key column, so SQLite assigns
        ' the key, which is read back after execution.
        If O.Stat = RowState.UpdateRow Or O.Stat = RowState.DeleteRow Then
            SqlCommand.Parameters.Add("@PkId", DbType.Int32).Value = O.PkId
        End If
        If O.Stat = RowState.NewRow Or O.Stat = RowState.UpdateRow Then
            SqlCommand.Parameters.Add("code", DbType.String).Value = O.code
            SqlCommand.Parameters.Add("acctype", DbType.Int32).Value = O.acctype
            SqlCommand.Parameters.Add("catid", DbType.Int32).Value = O.catid
            SqlCommand.Parameters.Add("gender", DbType.Int32).Value = O.gender
            SqlCommand.Parameters.Add("honorific", DbType.Int32).Value = O.honorific
            SqlCommand.Parameters.Add("maritalstatus", DbType.Int32).Value = O.maritalstatus
            SqlCommand.Parameters.Add("title", DbType.String).Value = O.title
            SqlCommand.Parameters.Add("address", DbType.String).Value = O.address
            SqlCommand.Parameters.Add("contact", DbType.String).Value = O.contact
            SqlCommand.Parameters.Add("mobile", DbType.String).Value = O.mobile
            ' dob passes through SqliteDateFormat and is stored as text rather than bound as a
            ' date.
            SqlCommand.Parameters.Add("dob", DbType.String).Value = SqliteDateFormat(O.dob)
            SqlCommand.Parameters.Add("email", DbType.String).Value = O.email
            SqlCommand.Parameters.Add("remark", DbType.String).Value = O.remark
            SqlCommand.Parameters.Add("imageid", DbType.String).Value = O.imageid
            SqlCommand.Parameters.Add("CountryId", DbType.Int32).Value = O.CountryId
            SqlCommand.Parameters.Add("StateId", DbType.Int32).Value = O.StateId
            SqlCommand.Parameters.Add("CityId", DbType.Int32).Value = O.CityId
            SqlCommand.Parameters.Add("StatusTag", DbType.Int32).Value = O.StatusTag
            SqlCommand.Parameters.Add("company", DbType.String).Value = O.Company
            SqlCommand.Parameters.Add("custom1", DbType.String).Value = O.Custom1
            SqlCommand.Parameters.Add("custom2", DbType.String).Value = O.Custom2
            SqlCommand.Parameters.Add("custom3", DbType.String).Value = O.Custom3
            SqlCommand.Parameters.Add("custom4", DbType.String).Value = O.Custom4
            SqlCommand.Parameters.Add("custom5", DbType.String).Value = O.Custom5
            SqlCommand.Parameters.Add("AllowedDiscount", DbType.Double).Value = O.AllowedDiscount
            SqlCommand.Parameters.Add("CreditLimit", DbType.Double).Value = O.CreditLimit
            SqlCommand.Parameters.Add("CreditDays", DbType.Int32).Value = O.CreditDays
            SqlCommand.Parameters.Add("MngBB", DbType.Int32).Value = O.MngBB
            SqlCommand.Parameters.Add("preferred_PL_ID", DbType.Int32).Value = O.preferred_PL_ID
            SqlCommand.Parameters.Add("TaxClassID", DbType.Double).Value = O.TaxClassID
            SqlCommand.Parameters.Add("TaxRate", DbType.Double).Value = O.TaxRate
            SqlCommand.Parameters.Add("isDefault", DbType.Single).Value = O.isDefault
            SqlCommand.Parameters.Add("GroupNature", DbType.Single).Value = O.GroupNature
            SqlCommand.Parameters.Add("ReadOnly", DbType.Single).Value = O.ReadOnlyAcc
            SqlCommand.Parameters.Add("BankName", DbType.String).Value = O.BankName
            SqlCommand.Parameters.Add("BankAccountNumber", DbType.String).Value = O.BankAccountNumber
            SqlCommand.Parameters.Add("BankCode", DbType.String).Value = O.BankCode
        End If
        Try
            SqlCommand.ExecuteNonQuery()
            ' This runs only when ExecuteNonQuery did not throw, so O's state and PkId change only
            ' after a successful write.
            Select Case O.Stat
                Case RowState.NewRow
                    ' LastInsertRowId is the rowid of the latest insert on this connection, which
                    ' here is the row just written.
                    O.PkId = dbConnection.LastInsertRowId

                    O.Stat = RowState.UpdateRow
                Case RowState.DeleteRow

                    O.Stat = RowState.No_Change

                Case RowState.UpdateRow

                    O.Stat = RowState.UpdateRow
            End Select

        Catch ex As SQLiteException
            ' Only SQLiteException is translated here. The field-to-label map gives
            ' GetSqliteExceptionDetails readable names for these columns, and any other exception
            ' type passes through unchanged.
            Dim ed = New ErrorDetailDiscription
            ed.Fields.Add("code", "Account Code")
            ed.Fields.Add("title", "Account title")
            ed.Fields.Add("StatusTag", "Account Status")
            ed.GetSqliteExceptionDetails(ex)
            Throw New gbException(ed.ErrorMessage, ex.HResult, ex.ErrorCode)
        Finally
            ' The command is disposed on success and on failure alike.
            SqlCommand.Dispose()

        End Try
    End Sub
    Public Function acctypesSelect() As DataTable
        Dim SqlCommand As New SQLiteCommand("Select * from acctypes order by title", dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function

    ''' <summary>
    ''' Returns the first matching row directly. An ID with no row leaves the table empty, and
    ''' Rows(0) then throws instead of returning Nothing.
    ''' </summary>
    Public Function AccountSelectByID(ID As Integer) As DataRow


        Dim SqlCommand As New SQLiteCommand("Select * from account where PkId=@PkId", dbConnection)
        SqlCommand.Parameters.Add("PkId", DbType.Int32).Value = ID

        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Unlike CustomersSelect, this filters on the Customer acctype and does not look at StatusTag.
    ''' </summary>
    Public Function CustomerSelect() As DataTable
        Dim SqlCommand As New SQLiteCommand("Select PkID,title,company,mobile,email,code from account where acctype=@acctype order by title", dbConnection)
        SqlCommand.Parameters.Add("acctype", DbType.Int32).Value = AccTypesEnum.Customer
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function
    ''' <summary>
    ''' acctype 26 is the value CreateAccounts gives the sample workers and WorkerSelectAll filters
    ''' on. The left join supplies the process title for each worker's catid, or null when no
    ''' process matches.
    ''' </summary>
    Public Function WrokersSelect() As DataTable

        Dim xelem = <c>
Select account.pkid,account.title,process.title as WrkCat,account.mobile,account.email,
account.code,account.catid from account
left join process on process.pkid=account.catid
where account.acctype=26 order by account.title
                          </c>
        Dim csql As String = xelem.Value
        Dim SqlCommand As New SQLiteCommand(csql, dbConnection)

        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function

    Public Function CustomerSelectByID(CustID As Integer) As DataTable
        Dim SqlCommand As New SQLiteCommand("Select * from accounts where id=@id", dbConnection)
        SqlCommand.Parameters.Add("id", DbType.Int32).Value = CustID
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function

    Public Function AccountDefaultAccIDByAccType() As DataTable
        Dim SqlCommand As New SQLiteCommand("Select id,acctype from accounts where isDefault=1", dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function

    Public Sub CheckWorkspace()
        ' The subfolders are created only when the "Quatatix Data" root is missing. If the root
        ' exists, a missing subfolder is not recreated.
        If Not IO.Directory.Exists(GetWorkSpace("Quatatix Data")) Then
            ' The root is created before its children, although CreateDirectory would also create
            ' missing parents, as it does for the Workspace folder that is never created on its
            ' own.
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Catalogs"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Handnotes"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Pictures"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Reports"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Reports\Config"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Reports\Files"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Assets"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Workspace\Forms"))
            IO.Directory.CreateDirectory(GetWorkSpace("Quatatix Data\Workspace\Logs"))
        End If

    End Sub
    ''' <summary>
    ''' Plain concatenation with a backslash: a startup path S and "Quatatix Data\Reports" give
    ''' "S\Quatatix Data\Reports". No check is made for a trailing separator on S.
    ''' </summary>
    Public Function GetWorkSpace(ByVal RequiredPath As String) As String
        Return AppPathStartupPath & "\" & RequiredPath
    End Function

    ''' <summary>
    ''' Stores the base path only. No folder, file or connection is touched until the workspace and
    ''' database methods are called.
    ''' </summary>
    Sub New(ByVal StartupPath As String)

        AppPathStartupPath = StartupPath

    End Sub

    ''' <summary>
    ''' SQLite transactions cover the whole connection, so every command on dbConnection runs inside
    ''' this one until it is committed or rolled back.
    ''' </summary>
    Public Sub BeginTransaction()
        Tran = dbConnection.BeginTransaction()
    End Sub
    Public Sub CommitTransaction()
        ' After Commit the object is disposed but stays in Tran. A later commit or rollback
        ' therefore needs a fresh BeginTransaction first.
        Tran.Commit()
        Tran.Dispose()
    End Sub
    ''' <summary>
    ''' Undoes the writes since BeginTransaction when a save fails; once committed there is nothing
    ''' left to undo.
    ''' </summary>
    Public Sub RollbackTransaction()
        ' AutoCommit is true when no transaction is pending on the connection. In that case Tran
        ' is not touched, even if it holds a disposed or missing object.
        If dbConnection.AutoCommit Then Exit Sub
        Tran.Rollback()
        Tran.Dispose()
    End Sub
    ''' <summary>
    ''' Runs the given text as-is, with no parameters, and returns whatever result set it produces
    ''' as a DataTable.
    ''' </summary>
    Public Function ExecuteSql(ByVal sql As String) As DataTable
        Dim SqlCommand As New SQLiteCommand(sql, dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function

    Public Sub ConnectDatabase()
        ' The database file lives under the workspace root, so CheckWorkspace must have created
        ' that folder before a new file can be made there.
        Dim SqlConnectionStringBuilder As New SQLiteConnectionStringBuilder
        SqlConnectionStringBuilder.ForeignKeys = True
        SqlConnectionStringBuilder.DataSource = GetWorkSpace("Quatatix Data\luca.gsqdb")
        dbConnection = New SQLiteConnection(SqlConnectionStringBuilder.ConnectionString)
        dbConnection.Open()
        ' The provider under Mono does not act on the ForeignKeys setting; the pragma does.
        Call New SQLiteCommand("PRAGMA foreign_keys=ON", dbConnection).ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Tests only that the file is present, not that it holds the schema.
    ''' </summary>
    Public Function isDatabaseExsits()
        Return IO.File.Exists(GetWorkSpace("Quatatix Data\luca.gsqdb"))
    End Function

    ''' <summary>
    ''' The steps run in order for a reason. The folders must exist before CreateFile, the
    ''' connection must be open before CreateTables runs, and the tables must exist before
    ''' CreateAccounts inserts. An existing file skips all of them, so an existing database is never
    ''' reseeded.
    ''' </summary>
    Public Sub CreateDatabaseIfNotExsits()
        If Not IO.File.Exists(GetWorkSpace("Quatatix Data\luca.gsqdb")) Then
            CheckWorkspace()
            SQLiteConnection.CreateFile(GetWorkSpace("Quatatix Data\luca.gsqdb"))

            Call ConnectDatabase()
            Call CreateTables()
            Call CreateAccounts()


        End If
    End Sub
    Public Function StatesSelect() As DataTable
        Dim SqlCommand As New SQLiteCommand("Select * from state order by title", dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt
    End Function
    Public Function CitiesSelect() As DataTable
        Dim SqlCommand As New SQLiteCommand("Select * from city order by title", dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' The update has no where clause, so every printsetup row receives these values.
    ''' PrintSetupSelect reads back only the row with id 1.
    ''' </summary>
    Public Sub PrintSetupUpdate(ByVal psetup As PrintSetup)
        Dim SqlCommand2 As New SQLiteCommand("Update printsetup set logopath=@logopath,PrintMsrFormAfterSave=@PrintMsrFormAfterSave", dbConnection)
        SqlCommand2.Parameters.Add("PrintMsrFormAfterSave", DbType.Single).Value = psetup.PrintMsrFormAfterSave
        SqlCommand2.Parameters.Add("logopath", DbType.String).Value = psetup.LogoPath
        SqlCommand2.ExecuteNonQuery()
        SqlCommand2.Dispose()
    End Sub
    ''' <summary>
    ''' Reads the row with id 1. A null LogoPath leaves PrintSetup's own default in place, while
    ''' PrintMsrFormAfterSave is assigned without a null check.
    ''' </summary>
    Public Function PrintSetupSelect() As PrintSetup
        Dim ps As New PrintSetup
        Dim SqlCommand As New SQLiteCommand("Select * from printsetup where id=1", dbConnection)
        Dim SqliteDataReader = SqlCommand.ExecuteReader
        SqliteDataReader.Read()
        SqlCommand.Dispose()
        If Not IsDBNull(SqliteDataReader("LogoPath")) Then
            ps.LogoPath = SqliteDataReader("LogoPath")
        End If
        ps.PrintMsrFormAfterSave = SqliteDataReader("PrintMsrFormAfterSave")
        SqliteDataReader.Dispose()

        Return ps
    End Function
    ''' <summary>
    ''' Splits the embedded schema on ";" and runs each non-blank piece in one local transaction,
    ''' committed once at the end. A semicolon inside a single statement would split that statement
    ''' into broken parts. The local Tran is separate from the shared Tran field.
    ''' </summary>
    Public Sub CreateTables()
        Dim Query As String = My.Resources.Database.SqliteDBSchema
        Dim SqlCommand As SQLiteCommand
        Dim Tran = dbConnection.BeginTransaction()
        For Each Create In Query.Split(";")
            SqlCommand = New SQLiteCommand(Create, dbConnection)
            If Create.Trim() <> "" Then SqlCommand.ExecuteNonQuery()
            SqlCommand.Dispose()
        Next
        Tran.Commit()

    End Sub
    ''' <summary>
    ''' Seeds the default accounts, three sample workers and three sample items. Each record is a
    ''' fresh object handed to its own SendToDB with this database. The ordering matters: the items
    ''' need the PkId of the Services account, so that account must be saved first.
    ''' </summary>
    Private Sub CreateAccounts()
        Dim ac = New account

        ac.title = "Sales"
        ac.code = "sales"
        ac.acctype = 10
        ac.isDefault = 1
        ac.GroupNature = AccTypes.GroupNatureEnum.PL
        ac.OpBalPost.FyID = 1
        ac.ReadOnlyAcc = YesNoEnum.Yes
        ac.SendToDB(Me)
        ac = New account

        ac.title = "Cash"
        ac.code = "cash"
        ac.acctype = 20
        ac.isDefault = 1
        ac.OpBalPost.FyID = 1
        ac.GroupNature = AccTypes.GroupNatureEnum.BL
        ac.ReadOnlyAcc = YesNoEnum.Yes
        ac.SendToDB(Me)

        ac = New account

        ac.title = "Rounded off"
        ac.code = "roundedoff"
        ac.acctype = 29
        ac.isDefault = 1
        ac.OpBalPost.FyID = 1
        ac.ReadOnlyAcc = YesNoEnum.Yes
        ac.GroupNature = AccTypes.GroupNatureEnum.PL
        ac.SendToDB(Me)

        ac = New account

        ac.title = "Services"
        ac.code = "services"
        ac.acctype = 32
        ac.isDefault = 1
        ac.OpBalPost.FyID = 1
        ac.ReadOnlyAcc = YesNoEnum.Yes
        ac.GroupNature = AccTypes.GroupNatureEnum.PL
        ac.SendToDB(Me)
        ' This relies on SendToDB having filled PkId during the save. The value then becomes the
        ' DefaultRevenueAcc of all three sample items.
        Dim itmdAccid As Integer = ac.PkId

        ac = New account

        ac.title = "Purchase"
        ac.code = "purchase"
        ac.acctype = 13
        ac.isDefault = 1
        ac.ReadOnlyAcc = YesNoEnum.Yes
        ac.GroupNature = AccTypes.GroupNatureEnum.PL
        ac.OpBalPost.FyID = 1
        ac.SendToDB(Me)


        ac = New account

        ac.title = "Wages (Direct Expences)"
        ac.code = "Wages"
        ac.acctype = 14
        ac.isDefault = 1
        ac.OpBalPost.FyID = 1
        ac.ReadOnlyAcc = YesNoEnum.Yes
        ac.GroupNature = AccTypes.GroupNatureEnum.PL
        ac.SendToDB(Me)
        ac = New account

        ac.title = "Tax Exempted Item"
        ac.code = "taxexemp"
        ac.acctype = 23
        ac.isDefault = 1
        ac.TaxClassID = 1
        ac.ReadOnlyAcc = YesNoEnum.Yes
        ac.GroupNature = AccTypes.GroupNatureEnum.BL
        ac.OpBalPost.FyID = 1
        ac.SendToDB(Me)
        ac = New account

        ac.title = "Worker 1(sample worker)"
        ' catid values 1 to 3 place the sample workers in the categories that WrokersSelect and
        ' WorkerSelectByWrkCat join or filter on.
        ac.catid = 1
        ac.code = "wrk1"
        ac.acctype = 26
        ac.ReadOnlyAcc = YesNoEnum.No
        ac.GroupNature = AccTypes.GroupNatureEnum.BL
        ac.OpBalPost.FyID = 1
        ac.SendToDB(Me)
        ac = New account

        ac.title = "Worker 2(sample worker)"
        ac.catid = 2
        ac.code = "wrk2"
        ac.acctype = 26
        ac.ReadOnlyAcc = YesNoEnum.No
        ac.GroupNature = AccTypes.GroupNatureEnum.BL
        ac.OpBalPost.FyID = 1
        ac.SendToDB(Me)
        ac = New account

        ac.title = "Worker 3(sample worker)"
        ac.catid = 3
        ac.code = "wrk3"
        ac.acctype = 26
        ac.ReadOnlyAcc = YesNoEnum.No
        ac.GroupNature = AccTypes.GroupNatureEnum.BL
        ac.OpBalPost.FyID = 1
        ac.SendToDB(Me)

        Dim im = New item
        im.title = "Shirt & Trouser  (Sample item)"
        im.code = "itm1"
        im.remark = "Sample item"
        im.price = 1000
        im.msrFrmId = 1
        im.DefaultRevenueAcc = itmdAccid
        Dim ip = New itemProcess
        ip.ProcessId = 1
        ip.rate = 100
        ip.duration = 1
        ip.sr = 1
        im.ProcessColection.Add(ip)
        ip = New itemProcess
        ip.ProcessId = 2
        ip.rate = 200
        ip.duration = 4
        ip.sr = 2
        im.ProcessColection.Add(ip)
        ip = New itemProcess
        ip.ProcessId = 3
        ip.rate = 20
        ip.duration = 1
        ip.sr = 3
        im.ProcessColection.Add(ip)
        ' 6 equals the sum of this item's process durations, 1 + 4 + 1.
        im.PrdDuration = 6
        im.prdCapPD = 2
        im.SendToDB(Me)
        im = New item
        im.title = "Suit  (Sample item)"
        im.code = "itm2"
        im.remark = "Sample item"
        im.price = 5000
        im.msrFrmId = 1
        im.DefaultRevenueAcc = itmdAccid
        ip = New itemProcess
        ip.ProcessId = 1
        ip.rate = 500
        ip.duration = 2
        ip.sr = 1
        im.ProcessColection.Add(ip)
        ip = New itemProcess
        ip.ProcessId = 2
        ip.rate = 1500
        ip.duration = 7
        ip.sr = 2
        im.ProcessColection.Add(ip)
        ip = New itemProcess
        ip.ProcessId = 3
        ip.rate = 100
        ip.duration = 1
        ip.sr = 3
        im.ProcessColection.Add(ip)
        ' 10 equals the sum of the durations, 2 + 7 + 1. The third item below uses the same
        ' figures.
        im.PrdDuration = 10
        im.prdCapPD = 1
        im.SendToDB(Me)
        im = New item
        im.title = "Skirts suits (Sample item)"
        im.code = "itm3"
        im.remark = "Sample item"
        im.price = 4000
        im.msrFrmId = 2
        im.DefaultRevenueAcc = itmdAccid
        ip = New itemProcess
        ip.ProcessId = 1
        ip.rate = 500
        ip.duration = 2
        ip.sr = 1
        im.ProcessColection.Add(ip)
        ip = New itemProcess
        ip.ProcessId = 2
        ip.rate = 1500
        ip.duration = 7
        ip.sr = 2
        im.ProcessColection.Add(ip)
        ip = New itemProcess
        ip.ProcessId = 3
        ip.rate = 100
        ip.duration = 1
        ip.sr = 3
        ' PrdDuration and prdCapPD are set before the third process is added. This order has no
        ' effect, because only SendToDB reads the collection.
        im.PrdDuration = 10
        im.prdCapPD = 1
        im.ProcessColection.Add(ip)

        im.SendToDB(Me)

    End Sub


    ''' <summary>
    ''' Moves every posting of this financial year to the day before its start date. For example, a
    ''' start on the 1st of a month gives the last day of the previous month. Rows of other FyIDs
    ''' are left unchanged.
    ''' </summary>
    Public Sub FirstFYSetStartDate(ByRef FY As FinancialYear)
        Dim SqlCommand As New SQLiteCommand("Update VoucherPosting set VcDate=@StartDate where FyID=@FyID", dbConnection)
        SqlCommand.Parameters.Add("StartDate", DbType.String).Value = SqliteDateFormat(DateAdd(DateInterval.Day, -1, FY.FyStartDate))
        SqlCommand.Parameters.Add("FyID", DbType.Int32).Value = FY.id
        SqlCommand.ExecuteNonQuery()
        SqlCommand.Dispose()
    End Sub
    Public Sub DisconnectDatabase()

        ' Closes the connection but leaves the object in dbConnection. Any query after this point
        ' fails until ConnectDatabase assigns a new connection.
        dbConnection.Close()

    End Sub

    Public Function WorkerSelectByWrkCat(WrkCat As Integer) As DataTable

        ' Returns only workers (acctype 26) whose catid equals WrkCat. An unknown category gives
        ' an empty table rather than an error.
        Dim SqlCommand As New SQLiteCommand("Select title,pkid from account where acctype=26 and catid=@WrkCat order by title", dbConnection)
        SqlCommand.Parameters.Add("WrkCat", DbType.Int32).Value = WrkCat
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function
    ''' <summary>
    ''' Same worker filter as WrokersSelect, but without the process join, so there is no category
    ''' title.
    ''' </summary>
    Public Function WorkerSelectAll() As DataTable

        Dim SqlCommand As New SQLiteCommand("Select title,pkid,code,mobile from account where acctype=26  order by title", dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function
    Public Function ItemCatsSelect() As DataTable

        Dim SqlCommand As New SQLiteCommand("Select id,title,PrimeryCatId from ItemCats order by title", dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function
    Public Function ItemsSelect() As DataTable

        Dim SqlCommand As New SQLiteCommand("Select PkID,title from item order by title", dbConnection)
        Dim dt = New DataTable()
        dt.Load(SqlCommand.ExecuteReader())
        SqlCommand.Dispose()
        Return dt

    End Function
End Class
End Namespace
