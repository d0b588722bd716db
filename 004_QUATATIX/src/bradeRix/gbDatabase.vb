' Maps the application's objects (company, countries, financial years, locations, master setup,
' processes, system configuration and system reports) to SQLite tables over the shared
' dbConnection field. Save methods that take an object with a Stat RowState use it to choose
' between INSERT, UPDATE and sometimes DELETE. After an insert they copy LastInsertRowId into the
' object's key and switch Stat to Update, so saving the same object again updates the row. Dates
' are written as text through SqliteDateFormat, and the company row is read back through
' SystemDateFormat. Several company methods work on the fixed row with pkid 1.
Option Strict Off
Imports System.Data.SQLite
Imports System.Xml.Serialization
Imports System.Reflection
Imports QUATATIX.bradeRix.Common

Namespace bradeRix

    <Serializable()> Partial Public Class gbDatabase

        ''' <summary>
        ''' Builds the statement from O.Stat. Insert writes every column including CurrentDate.
        ''' Update rewrites the same fields keyed by PkID but leaves CurrentDate and ActiveFyID
        ''' alone; those columns change through CurrentDateUpdate and
        ''' ActiveFyIdAndCurrentDateUpdate.
        ''' </summary>
        Public Sub CompanyEToDB(ByRef O As company)
            Dim SQLMsg As String = ""
            Select Case O.Stat
                Case RowState.Insert
                    SQLMsg = <c>Insert into company (title,address,contact,email,website,taxRegNum,currencySymbol,CurrentDate,
                        currencyFormalName,currencyDecimalPortion,cntID,Culture,DateFormat)values(@title,@address,@contact,@email,@website,@taxRegNum,
                        @currencySymbol,@CurrentDate,@currencyFormalName,@currencyDecimalPortion,@cntID,@Culture,@DateFormat)</c>.Value

                Case RowState.Update
                    SQLMsg = <c>Update company set title=@title,address=@address,contact=@contact,email=@email,website=@website,
                        taxRegNum=@taxRegNum,currencySymbol=@currencySymbol,currencyFormalName=@currencyFormalName,
                        currencyDecimalPortion=@currencyDecimalPortion,cntID=@cntID ,Culture=@Culture,DateFormat=@DateFormat where PkID=@PkID</c>.Value
            End Select

            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)

            ' PkID is bound only for the states whose statement carries a where clause on it.
            If O.Stat = RowState.Delete Or O.Stat = RowState.Update Then objCmd.Parameters.Add("PkID", DbType.Int32).Value = O.PkID

            If O.Stat = RowState.Insert Or O.Stat = RowState.Update Then

                objCmd.Parameters.Add("title", DbType.String).Value = O.Title
                objCmd.Parameters.Add("address", DbType.String).Value = O.Address
                objCmd.Parameters.Add("contact", DbType.String).Value = O.Contact
                objCmd.Parameters.Add("email", DbType.String).Value = O.Email
                objCmd.Parameters.Add("website", DbType.String).Value = O.Website
                objCmd.Parameters.Add("taxRegNum", DbType.String).Value = O.taxRegNum
                objCmd.Parameters.Add("currencySymbol", DbType.String).Value = O.currencySymbol
                objCmd.Parameters.Add("currencyFormalName", DbType.String).Value = O.currencyFormalName
                objCmd.Parameters.Add("currencyDecimalPortion", DbType.String).Value = O.currencyDecimalPortion
                ' The date is stored as the text from SqliteDateFormat, and CompanySelect converts
                ' it back with SystemDateFormat, so the two helpers must stay in step.
                objCmd.Parameters.Add("CurrentDate", DbType.String).Value = SqliteDateFormat(O.CurrentDate)
                objCmd.Parameters.Add("cntID", DbType.Int32).Value = O.cntID
                objCmd.Parameters.Add("Culture", DbType.String).Value = O.Culture
                objCmd.Parameters.Add("DateFormat", DbType.String).Value = O.DateFormat
            End If

            Try
                ' ExecuteScalar here only runs the statement, and its result is discarded.
                objCmd.ExecuteScalar()
                ' After a successful insert the new rowid becomes PkID and Stat turns to Update,
                ' so a second save of the same object updates that row instead of adding another.
                If O.Stat = RowState.Insert Then
                    O.PkID = dbConnection.LastInsertRowId
                    O.Stat = RowState.Update
                End If


            Catch ex As Exception
                ' Any database error is rethrown as gbException with the original message and
                ' HResult.
                Throw New gbException(ex.Message, ex.HResult)

            End Try
            objCmd.Dispose()


        End Sub
        ''' <summary>
        ''' Reads only the company row with PkID 1 into CMP. Returns ErrorCodes.OK when that row
        ''' exists. Otherwise it returns ErrorCodes.RecordNotFound and leaves CMP as it was.
        ''' </summary>
        Public Function CompanySelect(ByRef CMP As company) As Integer
            Dim objCmd As New SQLiteCommand("Select * from company where PkID=1", dbConnection)

            Dim dr As SQLiteDataReader = objCmd.ExecuteReader
            dr.Read()
            If dr.HasRows = True Then
                CMP.Stat = RowState.Update
                CMP.PkID = dr.Item("PkID")
                CMP.Title = dr.Item("title")
                CMP.Address = dr.Item("address")
                CMP.Contact = dr.Item("contact")
                CMP.Email = dr.Item("email")
                CMP.Website = dr.Item("website")
                CMP.taxRegNum = dr.Item("taxRegNum")
                CMP.currencySymbol = dr.Item("currencySymbol")
                ' Turns the stored date text back into the object's date through SystemDateFormat,
                ' reversing the SqliteDateFormat used on save.
                CMP.CurrentDate = SystemDateFormat(dr.Item("CurrentDate"))
                CMP.currencyFormalName = dr.Item("currencyFormalName")
                CMP.currencyDecimalPortion = dr.Item("currencyDecimalPortion")
                CMP.cntID = dr.Item("cntID")
                CMP.Culture = dr.Item("Culture")
                CMP.DateFormat = dr.Item("DateFormat")
                ' ActiveFyID can be NULL in the row; in that case CMP keeps whatever ActiveFyID it
                ' already held.
                If IsDBNull(dr("ActiveFyID")) = False Then CMP.ActiveFyID = dr.Item("ActiveFyID")
                Return ErrorCodes.OK

            Else
                Return ErrorCodes.RecordNotFound

            End If

        End Function
        ''' <summary>
        ''' Always inserts a new country carrying only its title, whatever the object's state, then
        ''' writes the new rowid back into m.Id.
        ''' </summary>
        Public Sub CountryToDB(ByVal m As Country)

            Dim objCmd As New SQLiteCommand("Insert into country (title)values(@title)", dbConnection)
            objCmd.Parameters.Add("title", DbType.String).Value = m.Title
            objCmd.ExecuteNonQuery()
            m.Id = dbConnection.LastInsertRowId
            objCmd.Dispose()
        End Sub

        ''' <summary>
        ''' Returns the whole country table ordered by title, loaded from the reader into a fresh
        ''' DataTable.
        ''' </summary>
        Public Function CountriesSelect() As DataTable


            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from country order by title", dbConnection)

            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt

        End Function
        ''' <summary>
        ''' Returns every customer type ordered by title as a DataTable.
        ''' </summary>
        Public Function CustomerTypeSelectAll() As DataTable


            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from CustomerType  order by title", dbConnection)

            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt

        End Function

        ''' <summary>
        ''' Inserts a new financial year row with both dates stored as SqliteDateFormat text and the
        ''' Status as an integer.
        ''' </summary>
        Public Sub FyInsert(ByRef FY As FinancialYear)

            Dim SQLMsg As String


            SQLMsg = <c>Insert into FinancialYear (FyStartDate,FyEndDate,Status,BookName)values(@FyStartDate,@FyEndDate,@Status,@BookName)</c>.Value


            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)

            objCmd.Parameters.Add("FyStartDate", DbType.String).Value = SqliteDateFormat(FY.FyStartDate)
            objCmd.Parameters.Add("FyEndDate", DbType.String).Value = SqliteDateFormat(FY.FyEndDate)
            objCmd.Parameters.Add("Status", DbType.Int32).Value = FY.Status
            objCmd.Parameters.Add("BookName", DbType.String).Value = FY.BookName
            objCmd.ExecuteNonQuery()

            objCmd.Dispose()
            ' LastInsertRowId belongs to the connection, so reading it after the command is
            ' disposed still yields this insert's id, provided no other insert runs on the
            ' connection in between.
            FY.id = dbConnection.LastInsertRowId

        End Sub
        ''' <summary>
        ''' Rewrites every stored field of the financial year whose id matches FY.id. Nothing
        ''' changes on the object itself.
        ''' </summary>
        Public Sub FyUpdateByID(ByRef FY As FinancialYear)
            Dim SQLMsg As String
            SQLMsg = <c>Update FinancialYear set  FyStartDate=@FyStartDate,FyEndDate=@FyEndDate, Status=@Status,BookName=@BookName where id=@id</c>.Value
            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)
            objCmd.Parameters.Add("id", DbType.Int32).Value = FY.id
            objCmd.Parameters.Add("FyStartDate", DbType.String).Value = SqliteDateFormat(FY.FyStartDate)
            objCmd.Parameters.Add("FyEndDate", DbType.String).Value = SqliteDateFormat(FY.FyEndDate)
            objCmd.Parameters.Add("Status", DbType.Int32).Value = FY.Status
            objCmd.Parameters.Add("BookName", DbType.String).Value = FY.BookName

            objCmd.ExecuteNonQuery()
            objCmd.Dispose()
        End Sub
        ''' <summary>
        ''' Sets the active financial year and the current date on the company row in one statement,
        ''' so the two values change together.
        ''' </summary>
        Public Sub ActiveFyIdAndCurrentDateUpdate(ByVal FY As Integer, ByVal dt As DateTime)

            Dim objCmd As New SQLiteCommand("Update company set ActiveFyID=@ActiveFyID, CurrentDate=@CurrentDate where pkid=1", dbConnection)
            objCmd.Parameters.Add("CurrentDate", DbType.String).Value = SqliteDateFormat(dt)
            objCmd.Parameters.Add("ActiveFyID", DbType.Int32).Value = FY
            objCmd.ExecuteNonQuery()
            objCmd.Dispose()

        End Sub
        ''' <summary>
        ''' Changes only the active financial year on company row 1 and leaves CurrentDate
        ''' untouched.
        ''' </summary>
        Public Sub ActiveFyIDUpdate(ByVal FY As Integer)

            Dim objCmd As New SQLiteCommand("Update company set ActiveFyID=@ActiveFyID where pkid=1", dbConnection)
            objCmd.Parameters.Add("ActiveFyID", DbType.Int32).Value = FY

            objCmd.ExecuteNonQuery()
            objCmd.Dispose()

        End Sub
        ''' <summary>
        ''' Changes only CurrentDate on company row 1 and leaves ActiveFyID untouched.
        ''' </summary>
        Public Sub CurrentDateUpdate(ByVal dt As DateTime)

            Dim objCmd As New SQLiteCommand("Update company set CurrentDate=@CurrentDate where pkid=1", dbConnection)
            objCmd.Parameters.Add("CurrentDate", DbType.String).Value = SqliteDateFormat(dt)

            objCmd.ExecuteNonQuery()
            objCmd.Dispose()

        End Sub
        ''' <summary>
        ''' Returns the latest fyEndDate stored. The returned text is converted to Date implicitly,
        ''' which Option Strict Off permits.
        ''' </summary>
        Public Function FyLastFyEndDate() As Date
            Dim objCmd As New SQLiteCommand("select max(fyEndDate) from FinancialYear ", dbConnection)
            ' With no financial years, MAX yields NULL and the query runs a second time only when
            ' a value exists.
            If IsDBNull(objCmd.ExecuteScalar) = False Then
                FyLastFyEndDate = objCmd.ExecuteScalar
            Else
                ' Day 0 of January rolls back to 31 December of the previous year, so the fallback
                ' is the end of last calendar year.
                FyLastFyEndDate = DateSerial(Now.Year, 1, 0)
            End If
            objCmd.Dispose()

        End Function

        ''' <summary>
        ''' Returns the first row whose id matches. When nothing matches, Rows(0) throws, so callers
        ''' must pass an existing id; PKID is read but never changed.
        ''' </summary>
        Public Function FySelectByID(ByRef PKID As Integer) As DataRow


            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from FinancialYear where id=@id", dbConnection)
            objCmd.Parameters.Add("id", DbType.Int32).Value = PKID

            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt.Rows(0)

        End Function

        ''' <summary>
        ''' Returns all financial years sorted by their stored start-date text.
        ''' </summary>
        Public Function FySelectAll() As DataTable

            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from FinancialYear order by fystartdate", dbConnection)



            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt

        End Function
        ''' <summary>
        ''' Reads FyStartMonth for the given country. If no country matches, ExecuteScalar returns
        ''' Nothing, which converts to 0 under Option Strict Off.
        ''' </summary>
        Public Function Fy_StartMonth(ByVal cntID As Integer) As Integer
            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select FyStartMonth from country where id=@id", dbConnection)
            objCmd.Parameters.Add("id", DbType.Int32).Value = cntID

            Dim res As Integer = objCmd.ExecuteScalar
            objCmd.Dispose()

            Return res


        End Function
        ''' <summary>
        ''' Runs INSERT only when Stat is Insert; every other state, Delete included, runs the
        ''' UPDATE by id.
        ''' </summary>
        Public Sub LocationsUpdateToDB(ByRef L As Location)

            Dim SQLMsg As String

            If L.Stat = RowState.Insert Then
                SQLMsg = <c>INSERT INTO locations (title) values (@title)</c>.Value
            Else
                SQLMsg = <c>update locations set title=@title where id=@id</c>.Value
            End If
            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)
            ' id is bound in both cases, even though the INSERT text does not use it.
            objCmd.Parameters.Add("id", DbType.Int32).Value = L.ID
            objCmd.Parameters.Add("title", DbType.String).Value = L.Title


            objCmd.ExecuteNonQuery()
            objCmd.Dispose()
            ' After an insert the new rowid becomes L.ID and Stat turns to Update, matching the
            ' other save methods.
            If L.Stat = RowState.Insert Then
                L.ID = dbConnection.LastInsertRowId
                L.Stat = RowState.Update
            End If

        End Sub

        ''' <summary>
        ''' Deletes the location by id. Any failure surfaces as a gbException with a generic
        ''' message, and the original error text is not kept.
        ''' </summary>
        Public Sub LcationsDelete(ByRef L As Location)
            Try

                Dim objCmd As New SQLiteCommand("Delete from locations where id=@id", dbConnection)
                objCmd.Parameters.Add("id", DbType.Int32).Value = L.ID

                objCmd.ExecuteNonQuery()
                objCmd.Dispose()

            Catch ex As Exception
                Throw New gbException("Unable to execute this action!", "")
            End Try
        End Sub

        ''' <summary>
        ''' Fills only Loc.Title from the row matching Loc.ID. The row must exist, because reading a
        ''' column after a Read that found nothing throws.
        ''' </summary>
        Public Sub Locations_Select_ByID(ByRef Loc As Location)


            Dim objCmd As New SQLiteCommand("Select * from locations where id=@id ", dbConnection)
            objCmd.Parameters.Add("id", DbType.Int32).Value = Loc.ID

            Dim dr As SQLiteDataReader = objCmd.ExecuteReader
            dr.Read()
            Loc.Title = dr("Title")
            dr = Nothing

        End Sub


        ''' <summary>
        ''' Has no declared return type, so under Option Strict Off it returns Object wrapping an
        ''' unordered DataTable of all locations.
        ''' </summary>
        Public Function LocationsSelectAll()

            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from locations", dbConnection)

            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt

        End Function
        ''' <summary>
        ''' ResetCounting picks between two updates. True also overwrites PrvKey with m.PrvKey;
        ''' false leaves the stored PrvKey as it was. The PrvKey parameter is added only in the
        ''' branch whose SQL uses it.
        ''' </summary>
        Public Sub mastersetupUpdateByID(ByRef m As MasterSetup, Optional ByVal ResetCounting As Boolean = False)
            Dim objCmd As SQLiteCommand

            If ResetCounting = False Then
                objCmd = New SQLiteCommand("Update mastersetup set Prefix=@Prefix,Sufix=@Sufix,StartNum=@StartNum,FiledWidth=@FiledWidth,isActive=@isActive where PkID=@PkID", dbConnection)

            Else
                objCmd = New SQLiteCommand("Update mastersetup set Prefix=@Prefix,Sufix=@Sufix,StartNum=@StartNum,FiledWidth=@FiledWidth,isActive=@isActive,PrvKey=@PrvKey where PkID=@PkID", dbConnection)
                objCmd.Parameters.Add("PrvKey", DbType.Int32).Value = m.PrvKey
            End If

            objCmd.Parameters.Add("PkID", DbType.Int32).Value = m.PkID
            objCmd.Parameters.Add("Prefix", DbType.String).Value = m.Prefix
            objCmd.Parameters.Add("Sufix", DbType.String).Value = m.Sufix
            objCmd.Parameters.Add("StartNum", DbType.Int32).Value = m.StartNum
            objCmd.Parameters.Add("FiledWidth", DbType.Int32).Value = m.FiledWidth
            objCmd.Parameters.Add("isActive", DbType.Int32).Value = m.isActive


            objCmd.ExecuteNonQuery()
            objCmd.Dispose()

        End Sub
        ''' <summary>
        ''' Looks the row up by its id column, using the MasterUIDEnum value as an Int32. The update
        ''' methods key on PkID instead. Rows(0) throws when no row matches.
        ''' </summary>
        Public Function mastersetupSelectByID(ByVal id As MasterUIDEnum) As DataRow
            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from mastersetup where id=@id", dbConnection)
            objCmd.Parameters.Add("id", DbType.Int32).Value = id

            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt.Rows(0)
        End Function
        ''' <summary>
        ''' Loads through a DataSet with EnforceConstraints off, so key constraints inferred from
        ''' the reader's schema cannot reject loaded rows. Returns the first table, which holds
        ''' every mastersetup row.
        ''' </summary>
        Public Function mastersetupSelectAll() As DataTable
            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from mastersetup", dbConnection)
            Dim ds As New DataSet
            ds.EnforceConstraints = False
            ds.Load(objCmd.ExecuteReader, LoadOption.OverwriteChanges, {""})
            objCmd.Dispose()

            Return ds.Tables(0)
        End Function
        ''' <summary>
        ''' Writes only PrvKey for the row with m.PkID and binds it as Int64; all other setup fields
        ''' are left untouched.
        ''' </summary>
        Public Sub MasterLogUpdateByMasterID(ByRef m As MasterSetup)
            Dim SQLMsg As String
            SQLMsg = <c>Update mastersetup Set PrvKey=@PrvKey where PkID=@PkID</c>.Value

            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)
            objCmd.Parameters.Add("PkID", DbType.Int32).Value = m.PkID
            objCmd.Parameters.Add("PrvKey", DbType.Int64).Value = m.PrvKey

            objCmd.ExecuteNonQuery()
            objCmd.Dispose()

        End Sub


        ''' <summary>
        ''' Removes one process row by pkid. Any error is reported as a gbException with a generic
        ''' message.
        ''' </summary>
        Public Sub ProcessDelete(ByVal ProcessId As Integer)

            ' The delete runs inside a transaction on this connection and is committed only
            ' after it succeeds; on a failure, disposing it rolls it back.
            Dim Tr As SQLiteTransaction = dbConnection.BeginTransaction
            Try
                Dim SQLMsg As String
                SQLMsg = <c> delete from  process where pkid=@ProcessId</c>.Value
                Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)
                objCmd.Parameters.Add("ProcessId", DbType.Int32).Value = ProcessId
                objCmd.ExecuteNonQuery()

                Tr.Commit()
                Tr.Dispose()

            Catch ex As Exception
                Tr.Dispose()
                Throw New gbException("Unable to execute this action!", "")
            End Try
        End Sub

        ''' <summary>
        ''' Chooses INSERT or UPDATE from p.Stat, binding rate as Decimal and durationDays as Int32.
        ''' PkID is bound only for the update.
        ''' </summary>
        Public Sub processUpdate(ByRef p As process)
            Dim SQLMsg As String = ""

            Select Case p.Stat
                Case RowState.Insert
                    SQLMsg = <c>Insert into process (title,rate,durationDays,remark)values(@title,@rate,@durationDays,@remark )</c>.Value

                Case RowState.Update
                    SQLMsg = <c> Update process set title=@title ,rate=@rate ,durationDays=@durationDays,remark=@remark where PkID=@PkID                  </c>.Value
            End Select

            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)
            If p.Stat = RowState.Update Then objCmd.Parameters.Add("PkID", DbType.Int32).Value = p.PkID

            objCmd.Parameters.Add("title", DbType.String).Value = p.title
            objCmd.Parameters.Add("rate", DbType.Decimal).Value = p.rate
            objCmd.Parameters.Add("durationDays", DbType.Int32).Value = p.durationDays
            objCmd.Parameters.Add("remark", DbType.String).Value = p.remark


            objCmd.ExecuteNonQuery()


            objCmd.Dispose()

            ' After an insert the new rowid becomes p.PkID and Stat turns to Update, so the next
            ' call updates the same row.
            If p.Stat = RowState.Insert Then
                p.PkID = dbConnection.LastInsertRowId
                p.Stat = RowState.Update
            End If


        End Sub
        ''' <summary>
        ''' Fills p from the row whose PkID matches and marks it Update, so a later processUpdate
        ''' rewrites that row. A NULL remark keeps p's previous remark.
        ''' </summary>
        Public Sub ProcessSelectByID(ByRef p As process)
            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from process where PkID=@PkID", dbConnection)
            objCmd.Parameters.Add("PkID", DbType.Int32).Value = p.PkID

            Dim dr As SQLiteDataReader = objCmd.ExecuteReader
            dr.Read()
            objCmd.Dispose()
            p.Stat = RowState.Update
            p.title = dr("title")
            p.rate = dr("rate")
            p.durationDays = dr("durationDays")
            If IsDBNull(dr("remark")) = False Then p.remark = dr("remark")



        End Sub

        ''' <summary>
        ''' Returns all processes ordered by title.
        ''' </summary>
        Public Function ProcessSelect() As DataTable


            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from process order by title", dbConnection)


            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt

        End Function

        ''' <summary>
        ''' Sums gtotal of vouchers with VcType 1 in the given financial year, grouped by the
        ''' two-digit month text strftime returns ('01' to '12'). Months without vouchers produce no
        ''' row. Dates SQLite cannot parse produce a NULL month.
        ''' </summary>
        Public Function MonthlyStats(ByVal FYID As Integer) As DataTable

            Dim SQLMsg As String
            SQLMsg = <c>
   select sum(voucher.gtotal) as TotalSales,voucher.FyID, strftime('%m', Voucher.VcDate) as Month
from Voucher WHERE Voucher.VcType=1 and voucher.FyID=@FyID
group by Month  </c>.Value

            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)
            objCmd.Parameters.Add("FyID", DbType.Int32).Value = FYID

            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt
        End Function

        ''' <summary>
        ''' Returns one row per FyID holding the summed gtotal of VcType 1 vouchers across all
        ''' years. The left join fills BookName, which is NULL when no FinancialYear matches that
        ''' FyID.
        ''' </summary>
        Public Function YearlyStats(ByVal FYID As Integer) As DataTable

            Dim SQLMsg As String
            SQLMsg = <c>
   select sum(voucher.gtotal) as TotalSales,voucher.FyID,FinancialYear.BookName
from Voucher
left join FinancialYear on voucher.FyID=FinancialYear.id
 WHERE Voucher.VcType=1 
group by voucher.FyID  </c>.Value

            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)
            objCmd.Parameters.Add("FyID", DbType.Int32).Value = FYID

            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt
        End Function
        ''' <summary>
        ''' Returns every SysConfig row as a DataTable.
        ''' </summary>
        Public Function SysConfigSelectAll() As DataTable


            Dim objCmd As SQLiteCommand

            objCmd = New SQLiteCommand("Select * from SysConfig", dbConnection)

            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader)
            objCmd.Dispose()

            Return dt

        End Function

        ''' <summary>
        ''' Updates each SysConfig in Config by id and commits once after the loop, so all entries
        ''' are written in a single transaction. An id with no stored row updates nothing;
        ''' SysConfigInsert is what creates rows.
        ''' </summary>
        Public Sub SysConfigSaveAll(ByRef Config As SysConfigBL)
            Dim PP As PropertyInfo() = GetType(SysConfig).GetProperties
            Dim Tr As SQLiteTransaction = dbConnection.BeginTransaction

            For Each conf As SysConfig In Config

                Dim objCmd As New SQLiteCommand("Update SysConfig  set IntVal=@IntVal,StrVal=@StrVal,DateVal=@DateVal where id=@id", dbConnection)
                objCmd.Parameters.Add("id", DbType.Int32).Value = conf.ID
                objCmd.Parameters.Add("IntVal", DbType.Int32).Value = conf.IntVal
                objCmd.Parameters.Add("StrVal", DbType.String).Value = conf.StrVal
                ' DateVal goes through the same SqliteDateFormat text used for every other date
                ' column.
                objCmd.Parameters.Add("DateVal", DbType.String).Value = SqliteDateFormat(conf.DateVal)
                objCmd.ExecuteNonQuery()
            Next

            Tr.Commit()
            Tr.Dispose()
        End Sub

        ''' <summary>
        ''' Creates a SysConfig row with the caller's id instead of a generated rowid, so the ids
        ''' used by SysConfigSaveAll must be inserted here first.
        ''' </summary>
        Public Sub SysConfigInsert(ByRef s As SysConfig)

            Dim objCmd As New SQLiteCommand("Insert into SysConfig  (id,IntVal,StrVal,DateVal)values(@id,@IntVal,@StrVal,@DateVal) ", dbConnection)
            objCmd.Parameters.Add("id", DbType.Int32).Value = s.ID
            objCmd.Parameters.Add("IntVal", DbType.Int32).Value = s.IntVal
            objCmd.Parameters.Add("StrVal", DbType.String).Value = s.StrVal
            objCmd.Parameters.Add("DateVal", DbType.String).Value = SqliteDateFormat(s.DateVal)
            objCmd.ExecuteNonQuery()

        End Sub
        ''' <summary>
        ''' Chooses INSERT, UPDATE or DELETE from O.Stat. Only the insert path writes back the new
        ''' PKID and switches Stat to Update; after a delete, Stat is left unchanged.
        ''' </summary>
        Public Sub SystemReportToDB(ByRef O As SystemReport)

            Dim SQLMsg As String = ""

            Select Case O.Stat
                Case RowState.Insert
                    SQLMsg = <c>Insert into SystemReport (ReportName,Remark,ReportType,isActive,ReportPath)
values(@ReportName,@Remark,@ReportType,@isActive,@ReportPath)</c>.Value

                Case RowState.Update
                    SQLMsg = <c>
Update SystemReport set ReportName=@ReportName,Remark=@Remark,ReportType=@ReportType,isActive=@isActive,ReportPath=@ReportPath
where PKID=@PKID
                          </c>.Value

                Case RowState.Delete
                    SQLMsg = <c>Delete from SystemReport where PKID=@PKID</c>.Value

            End Select

            Dim objCmd As New SQLiteCommand(SQLMsg, dbConnection)

            If O.Stat = RowState.Update Or O.Stat = RowState.Delete Then objCmd.Parameters.Add("PKID", DbType.Int32).Value = O.PKID


            objCmd.Parameters.Add("PKID", DbType.Int32).Value = O.PKID
            objCmd.Parameters.Add("ReportName", DbType.String).Value = O.ReportName
            objCmd.Parameters.Add("Remark", DbType.String).Value = O.Remark
            objCmd.Parameters.Add("ReportType", DbType.Int32).Value = O.ReportType
            objCmd.Parameters.Add("isActive", DbType.Int32).Value = O.isActive
            objCmd.Parameters.Add("ReportPath", DbType.String).Value = O.ReportPath

            objCmd.ExecuteNonQuery()
            objCmd.Dispose()

            If O.Stat = RowState.Insert Then
                O.PKID = dbConnection.LastInsertRowId
                O.Stat = RowState.Update
            End If
        End Sub

    End Class


End Namespace
