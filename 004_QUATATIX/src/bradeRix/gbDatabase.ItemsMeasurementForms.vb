' Holds the SQLite reads and writes for items and their process steps, measurement forms and their
' questions, vouchers, books, system and global configuration, plus a one-time database update.
' Each method builds a parameterized SQLiteCommand on the shared dbConnection, runs it and
' disposes it, and results come back through readers or DataTables. Save methods branch on the
' row's Stat: a NewRow is inserted, takes LastInsertRowId as its key, and is switched to Edited so
' a later save updates the same row instead of inserting it again. Form saves run in one
' transaction that also writes the form's questions, so each question gets the form id before it
' is written.
Imports QUATATIX.bradeRix.Common
Imports System.Data.SQLite
Namespace bradeRix
Partial Public Class gbDatabase

    ''' <summary>
    ''' Schema version this code expects; CheckUpdates compares the stored ProgramDatabaseVersion
    ''' entry against it.
    ''' </summary>
    Public Const DbVersion As Integer = 15004

#Region "Items"

    ''' <summary>
    ''' Fills the given item from the row whose key is I.PkId, so PkId must be set first. The result
    ''' of Read is not checked, so an id with no row makes the first column read throw. Nullable key
    ''' columns map DBNull to Nothing, while remark keeps its previous value when NULL.
    ''' </summary>
    Sub ItemsSelectByID(ByRef I As item)
        Dim c As New SQLiteCommand("Select *  from item where PkId=@PkId", dbConnection)
        c.Parameters.Add("PkId", DbType.Int32).Value = I.PkId
        Dim r As SQLiteDataReader = c.ExecuteReader
        r.Read()
        c.Dispose()
        I.title = r("title")
        I.isService = r("isService")
        I.price = r("price")
        I.code = r("code")
        If Not IsDBNull(r("remark")) Then I.remark = r("remark")
        I.taxId = If(IsDBNull(r("taxId")), Nothing, r("taxId"))
        I.msrFrmId = If(IsDBNull(r("msrFrmId")), Nothing, r("msrFrmId"))
        I.DefaultExpenseAcc = If(IsDBNull(r("DefaultExpenseAcc")), Nothing, r("DefaultExpenseAcc"))
        I.DefaultRevenueAcc = If(IsDBNull(r("DefaultRevenueAcc")), Nothing, r("DefaultRevenueAcc"))
        I.unitid = r("unitid")
        I.discRate = r("discRate")
        I.PrdDuration = r("PrdDuration")
        I.prdCapPD = r("prdCapPD")
        r.Dispose()
    End Sub

    ''' <summary>
    ''' Lists every book with its numbering settings, ordered by id. The left join keeps books that
    ''' have no BookStats row, and for those InvCount comes back as DBNull.
    ''' </summary>
    Function BooksSelect() As DataTable
        Dim Sql As String = <c>
   Select books.id,books.title,books.Prefix,books.Sufix,books.StartingNumber,books.NumWidth,BookStats.InvCount from books
left join BookStats on books.id=BookStats.BookId order by books.id
                          </c>
        Dim c As New SQLiteCommand(Sql, dbConnection)
        Dim tb As New DataTable
        tb.Load(c.ExecuteReader)
        c.Dispose()
        Return tb
    End Function


#End Region

    ''' <summary>
    ''' Formats a date as four-digit year, two-digit month and two-digit day joined by hyphens, so
    ''' it can be bound as text. A missing date gives Nothing.
    ''' </summary>
    Shared Function SqliteDateFormat(ByVal date1 As Date?) As String
        If IsNothing(date1) = False Then
            SqliteDateFormat = Format(date1, "yyyy-MM-dd")
        Else
            SqliteDateFormat = Nothing
        End If
    End Function

    ''' <summary>
    ''' The caller's table is cleared before loading, so repeated loads replace the rows instead of
    ''' adding to them.
    ''' </summary>
    Sub SysConfigLoad(ByRef DtTable As DataTable)
        Dim c As New SQLiteCommand("Select * from SysConfig", dbConnection)
        DtTable.Clear()
        DtTable.Load(c.ExecuteReader)
        c.Dispose()
    End Sub

    ''' <summary>
    ''' Update_15004 runs only when the stored database version is below DbVersion, or not stored
    ''' (the script adds it); the new version is then stored, so it runs once.
    ''' </summary>
    Public Shared Sub CheckUpdates(ByRef AC As ActvieCompany)
        ' A missing version entry is treated like an older version, so that database is updated as
        ' well.
        If IsNothing(AC.SysConfig.Item(SysConfigEnum.ProgramDatabaseVersion)) OrElse AC.SysConfig.Item(SysConfigEnum.ProgramDatabaseVersion).IntVal < gbDatabase.DbVersion Then

                ' SysConfig is reloaded after the update and before the version is written, so the
                ' Item lookup below sees the settings as they stand after the script. If the
                ' update throws, the version is not saved and the update runs again on the next
                ' check.
                AC.Database.Update_15004()
                SysConfigBL.Fill(AC.SysConfig, AC.Database)
                AC.SysConfig.Item(SysConfigEnum.ProgramDatabaseVersion).IntVal = gbDatabase.DbVersion
                SysConfigBL.SaveConfig(AC.SysConfig, AC.Database)

        End If
    End Sub


    ''' <summary>
    ''' Runs the Update15004 resource script and then swaps ItemID and CustomerID on every
    ''' VoucherItemProcess row, all inside one transaction. Any failure rolls back both steps and
    ''' rethrows the error. Message boxes are shown before and after the work.
    ''' </summary>
    Sub Update_15004()
        MsgBox("Update")

        Dim Code As String = My.Resources.Database.Update15004
        ' The script may contain ';' only between statements, because it is split at every one.
        ' Blank pieces, such as the text after the last ';', are not executed.
        Dim stms As String() = Code.Split(";")


        Dim t As SQLiteTransaction = Me.dbConnection.BeginTransaction
        Try

        For Each sql As String In stms
            Dim c As New SQLiteCommand(sql, Me.dbConnection)
            If sql.Trim() <> "" Then c.ExecuteNonQuery()
            c.Dispose()
        Next

        ' All rows are loaded into a DataTable before any update, so no reader on the table is
        ' still open while its rows change.
        Dim cmd As New SQLiteCommand("Select * from VoucherItemProcess", Me.dbConnection)
        Dim dt As New DataTable
        dt.Load(cmd.ExecuteReader)
        Dim ucmd As New SQLiteCommand
        For Each r As DataRow In dt.Rows
            ucmd = New SQLiteCommand("update VoucherItemProcess set ItemID=@ItemID , CustomerID=@CustomerID where id=@id", Me.dbConnection)
            ' Each parameter takes the other column's value. A row with ItemID 7 and CustomerID 3
            ' ends with ItemID 3 and CustomerID 7. A second run would swap them back, so this must
            ' happen once per database.
            ucmd.Parameters.Add("ItemID", DbType.Int32).Value = r("CustomerID")
            ucmd.Parameters.Add("CustomerID", DbType.Int32).Value = r("ItemID")
            ucmd.Parameters.Add("id", DbType.Int32).Value = r("id")
            ucmd.ExecuteNonQuery()
            ucmd.Dispose()
        Next

        t.Commit()
        Catch
            t.Rollback()
            Throw
        Finally
            t.Dispose()
        End Try

        MsgBox("DB updated.")


    End Sub

    ''' <summary>
    ''' Performs the same ItemID/CustomerID swap as Update_15004, without the script, in its own
    ''' transaction that rolls back and rethrows on failure. Running it on a database where the swap
    ''' was already applied swaps the columns back.
    ''' </summary>
    Shared Sub Patch15004(ByRef db As gbDatabase)

        Dim c As SQLiteCommand
        With db.dbConnection
            ' Inside the With block, BeginTransaction and the commands all use db.dbConnection, so
            ' the updates run under this transaction.
            Dim t As SQLiteTransaction = .BeginTransaction
            Try


            Dim cmd As New SQLiteCommand("Select * from VoucherItemProcess", db.dbConnection)
            Dim dt As New DataTable
            dt.Load(cmd.ExecuteReader)


            For Each r As DataRow In dt.Rows
                c = New SQLiteCommand("update VoucherItemProcess set ItemID=@ItemID , CustomerID=@CustomerID where id=@id", db.dbConnection)
                c.Parameters.Add("ItemID", DbType.Int32).Value = r("CustomerID")
                c.Parameters.Add("CustomerID", DbType.Int32).Value = r("ItemID")
                c.Parameters.Add("id", DbType.Int32).Value = r("id")
                c.ExecuteNonQuery()

            Next

            t.Commit()
            Catch
                t.Rollback()
                Throw
            Finally
                t.Dispose()
            End Try
        End With
        MsgBox("Patch applied.")


    End Sub

    ''' <summary>
    ''' Only updates an existing GlobalConfig row. A frmUID with no row saves nothing and raises no
    ''' error.
    ''' </summary>
    Sub GlobalConfigToDB(ByVal frmUID As String, ByVal XmlData As String, ByRef DB As gbDatabase)
        Dim c As New SQLiteCommand("Update GlobalConfig Set XmlData=@XmlData where frmUID=@frmUID", dbConnection)
        c.Parameters.Add("frmUID", DbType.String).Value = frmUID
        c.Parameters.Add("XmlData", DbType.String).Value = XmlData
        c.ExecuteNonQuery()
        c.Dispose()

    End Sub

    ''' <summary>
    ''' ExecuteScalar gives Nothing when no row has this frmUID, and that Nothing is what the caller
    ''' receives.
    ''' </summary>
    Function GlobalConfigSelectByFrmUID(ByVal frmUID As String) As String
        Dim c As New SQLiteCommand("Select XmlData from  GlobalConfig where frmUID=@frmUID", Me.dbConnection)
        c.Parameters.Add("frmUID", DbType.String).Value = frmUID
        Dim o = c.ExecuteScalar
        c.Dispose()
        Return o
    End Function

#Region "itemProcess"

    ''' <summary>
    ''' Writes one process step according to its Stat: NewRow inserts, Edited updates by PkID and
    ''' Deleted deletes by PkID.
    ''' </summary>
    Sub itemProcessToDB(ByRef obj As itemProcess)
        Dim Sql As String = ""
        Select Case obj.Stat
            Case RowState.NewRow

                Sql = <c>
                              insert into itemProcess
(itemid,ProcessId,rate,duration,sr)values(@itemid,@ProcessId,@rate,@duration,@sr)
                          </c>
            Case RowState.Edited

                Sql = <c>
                              Update itemProcess
set itemid=@itemid,ProcessId=@ProcessId,rate=@rate,duration=@duration,sr=@sr where PkID=@PkID
                          </c>
            Case RowState.Deleted
                Sql = "Delete from itemProcess where PkID=@PkID"
        End Select
        ' A loaded step (Unchanged) has nothing to write.
        If Sql = "" Then Exit Sub

        Dim c As New SQLiteCommand(Sql, dbConnection)
        If obj.Stat = RowState.NewRow Or obj.Stat Then
            c.Parameters.Add("itemid", DbType.Int32).Value = obj.itemid
            c.Parameters.Add("ProcessId", DbType.Int32).Value = obj.ProcessId
            c.Parameters.Add("rate", DbType.Int32).Value = obj.rate
            c.Parameters.Add("duration", DbType.Int32).Value = obj.duration
            c.Parameters.Add("sr", DbType.Int32).Value = obj.sr
        End If
        ' Only the update and delete statements name @PkID, so the key is bound just for those two
        ' states.
        If obj.Stat = RowState.Deleted Or obj.Stat = RowState.Edited Then c.Parameters.Add("PkID", DbType.Int32).Value = obj.PkID
        c.ExecuteNonQuery()
        c.Dispose()

        ' After an insert the new key is stored and the step becomes Edited, so saving it again
        ' updates that row.
        If obj.Stat = RowState.NewRow Then
            obj.PkID = dbConnection.LastInsertRowId
            obj.Stat = RowState.Edited
        End If
    End Sub

    ''' <summary>
    ''' Loads the item's steps in sr order, each with its process title as ProcessName, and hands
    ''' them to the item's ProcessColection. Because of the left join, a step whose process row is
    ''' missing still appears with a DBNull ProcessName.
    ''' </summary>
    Sub ItemProcessesSelectByItemID(ByRef i As item)
        Dim Sql As String = <c>
            Select itemProcess.PkID,itemProcess.itemid,itemProcess.ProcessId,itemProcess.rate,
itemProcess.duration,itemProcess.sr,process.title as ProcessName from itemProcess 
left join process on itemProcess.ProcessId=process.pkid
where itemid=@itemid order by itemProcess.sr
                            </c>

        Dim c As New SQLiteCommand(Sql, dbConnection)
        c.Parameters.Add("itemid", DbType.Int32).Value = i.PkId
        Dim dt As New DataTable
        dt.Load(c.ExecuteReader)
        c.Dispose()
        i.ProcessColection.Fill(dt)
        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the same steps in sr order as a raw table, without the process name.
    ''' </summary>
    Function itemProcessByItemID(ByVal ItemID As Integer) As DataTable

        Dim c As New SQLiteCommand("Select * from itemProcess where itemid=@itemid order by sr", Me.dbConnection)
        c.Parameters.Add("itemid", DbType.Int32).Value = ItemID
        Dim dt As New DataTable
        dt.Load(c.ExecuteReader)
        c.Dispose()
        Return dt

    End Function

    ''' <summary>
    ''' Any failure is rethrown as a generic gbException, and the original exception is not passed on.
    ''' </summary>
    Sub ItemDeleteByID(ByRef PKID As Integer)
        Try
            Dim Sql As String = <c> delete from  Item where pkid=@pkid</c>

            Dim c As New SQLiteCommand(Sql, dbConnection)
            c.Parameters.Add("pkid", DbType.Int32).Value = PKID
            c.ExecuteNonQuery()
            c.Dispose()
        Catch ex As Exception
            Throw New gbException("Unable to execute this action!", "")
        End Try


    End Sub

    ''' <summary>
    ''' Saves the item by Stat like itemProcessToDB, binding all fourteen columns for both the
    ''' insert and the update. After a successful insert the item takes the new key and becomes
    ''' Edited.
    ''' </summary>
    Sub ItemToDB(ByRef o As item)

        Dim Sql As String = ""
        Select Case o.Stat
            Case RowState.NewRow

                Sql = <c>
                                Insert into Item
(title,CatID,code,isService,price,taxId,remark,msrFrmId,unitid,discRate,DefaultExpenseAcc,DefaultRevenueAcc,PrdDuration,prdCapPD)
values(@title,@CatID,@code,@isService,@price,@taxId,@remark,@msrFrmId,@unitid,@discRate,@DefaultExpenseAcc,@DefaultRevenueAcc,@PrdDuration,@prdCapPD)
                            </c>
            Case RowState.Edited

                Sql = <c>
                                Update Item
set title=@title,CatID=@CatID,code=@code,isService=@isService,price=@price,taxId=@taxId,remark=@remark,msrFrmId=@msrFrmId,unitid=@unitid,
discRate=@discRate,DefaultExpenseAcc=@DefaultExpenseAcc,DefaultRevenueAcc=@DefaultRevenueAcc,PrdDuration=@PrdDuration,prdCapPD=@prdCapPD
where PkId=@PkId
                            </c>
            Case RowState.Deleted
        End Select

        Dim c As New SQLiteCommand(Sql, dbConnection)
        If o.Stat = RowState.Deleted Or o.Stat = RowState.Edited Then c.Parameters.Add("PkId", DbType.Int32).Value = o.PkId

        If o.Stat = RowState.NewRow Or o.Stat = RowState.Edited Then
            c.Parameters.Add("title", DbType.String).Value = o.title
            c.Parameters.Add("CatID", DbType.Int32).Value = o.CatID
            c.Parameters.Add("code", DbType.String).Value = o.code
            c.Parameters.Add("isService", DbType.Int32).Value = o.isService
            c.Parameters.Add("price", DbType.Decimal).Value = o.price
            c.Parameters.Add("taxId", DbType.Int32).Value = o.taxId
            c.Parameters.Add("remark", DbType.String).Value = o.remark
            c.Parameters.Add("msrFrmId", DbType.Int32).Value = o.msrFrmId
            c.Parameters.Add("unitid", DbType.Int32).Value = o.unitid
            c.Parameters.Add("discRate", DbType.Decimal).Value = o.discRate
            c.Parameters.Add("DefaultExpenseAcc", DbType.Int32).Value = o.DefaultExpenseAcc
            c.Parameters.Add("DefaultRevenueAcc", DbType.Int32).Value = o.DefaultRevenueAcc
            c.Parameters.Add("PrdDuration", DbType.Int32).Value = o.PrdDuration
            c.Parameters.Add("prdCapPD", DbType.Int32).Value = o.prdCapPD
        End If
        Try
            c.ExecuteNonQuery()
            If o.Stat = RowState.NewRow Then
                o.PkId = dbConnection.LastInsertRowId
                o.Stat = RowState.Edited
            End If
        Catch ex As SQLiteException
            ' Every constraint failure, of any kind, is reported with the unique-code message, and
            ' other SQLite errors keep their own message. Exceptions of other types are not caught
            ' here, and Finally disposes the command on every path.
            Dim EC As SQLiteErrorCode = ex.ResultCode
            If EC = SQLiteErrorCode.Constraint Then
                Throw New gbException("Code must be a unique value!", "")
            Else
                Throw New gbException(ex.Message, "")
            End If
        Finally
            c.Dispose()
        End Try


    End Sub

#End Region

#Region "MeasureForms"

    ''' <summary>
    ''' This deletes the form row first and then every question carrying its id. A failure in either
    ''' step becomes a generic gbException.
    ''' </summary>
    Sub msrfrmsDelete(ByVal Id As Integer)
        Try
            Dim c As New SQLiteCommand("Delete from msrfrms where id=@id", Me.dbConnection)
            c.Parameters.Add("id", DbType.Int32).Value = Id
            c.ExecuteNonQuery()
            c.Dispose()

            ' The two deletes run without a transaction, so if this step fails the form row is
            ' already gone.
            c = New SQLiteCommand("Delete from msrfrmques where msrfrmid=@id", Me.dbConnection)
            c.Parameters.Add("id", DbType.Int32).Value = Id
            c.ExecuteNonQuery()
            c.Dispose()
        Catch ex As Exception
            Throw New gbException("Unable to execute this action!", "")
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the form and then every question under the new id. The question inserts use the same
    ''' connection, so they join the open transaction. On a SQLite error everything is rolled back
    ''' and a gbException wrapping that error is thrown.
    ''' </summary>
    Sub msrfrmsInsert(ByVal frm As msrfrm)
        Dim c As New SQLiteCommand("Insert into msrfrms (title,remark)values(@title,@remark)", Me.dbConnection)
        c.Parameters.Add("title", DbType.String).Value = frm.title
        c.Parameters.Add("remark", DbType.String).Value = frm.remark
        Dim t As SQLiteTransaction = Me.dbConnection.BeginTransaction
        Try
            c.ExecuteNonQuery()
            frm.tblError.HasError = False
            ' After a rollback, frm.id and the msrfrmid and id values already given to questions
            ' keep the values from the failed attempt.
            frm.id = Me.dbConnection.LastInsertRowId
            For Each q As msrfrmque In frm.Questions
                q.msrfrmid = frm.id
                msrfrmquesInsert(q)
                ' Saved questions are marked Rejected, a state msrfrmsUpdate skips, so a later
                ' save does not insert them again.
                q.Stat = RowState.Rejected
            Next
            t.Commit()
        Catch ex As SQLiteException
            t.Rollback()
            Throw New gbException("Unable to update!", ex)
        Finally
            t.Dispose()
            c.Dispose()
        End Try


    End Sub


    ''' <summary>
    ''' Updates the form row, inserts new questions, updates edited ones and deletes those in
    ''' TrashQuestions, all in one transaction. Questions in any other state are left untouched. A
    ''' SQLiteException is rethrown as a gbException built from its InnerException.
    ''' </summary>
    Sub msrfrmsUpdate(ByVal frm As msrfrm)
        Dim c As New SQLiteCommand("Update msrfrms set title=@title,remark=@remark where id=@id", Me.dbConnection)
        c.Parameters.Add("id", DbType.Int32).Value = frm.id
        c.Parameters.Add("title", DbType.String).Value = frm.title
        c.Parameters.Add("remark", DbType.String).Value = frm.remark
        Dim t As SQLiteTransaction = Me.dbConnection.BeginTransaction
        Try
            c.ExecuteNonQuery()
            frm.tblError.HasError = False

            For Each q As msrfrmque In frm.Questions
                Select Case q.Stat
                    Case RowState.NewRow
                        ' A question added after the form was loaded gets the form's id here,
                        ' before its insert needs it.
                        q.msrfrmid = frm.id
                        msrfrmquesInsert(q)
                        q.Stat = RowState.Rejected
                    Case RowState.Edited
                        msrfrmquesUpdate(q)
                        q.Stat = RowState.Rejected
                End Select
            Next

            ' TrashQuestions is not cleared here. Deleting the same ids on a later save matches no
            ' row and changes nothing.
            For Each q As msrfrmque In frm.TrashQuestions
                msrfrmquesDelete(q)
            Next
            t.Commit()
        Catch ex As SQLiteException
            Throw New gbException("Unable to update!", ex.InnerException)
        End Try
        t.Dispose()
        c.Dispose()

    End Sub

    ''' <summary>
    ''' Lists forms ordered by title without their questions; msrfrms_SelectByID loads a full form.
    ''' </summary>
    Function msrfrmsSelect() As DataTable
        Dim c As New SQLiteCommand("Select id,title,remark from msrfrms order by title", Me.dbConnection)
        Dim dt As New DataTable
        dt.Load(c.ExecuteReader)
        c.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Builds a form from its row plus all of its questions and marks it Edited, so saving it goes
    ''' through msrfrmsUpdate. The result of Read is not checked, so an unknown id throws at the
    ''' first column read.
    ''' </summary>
    Function msrfrms_SelectByID(ByVal id As Integer) As msrfrm
        Dim c As New SQLiteCommand("Select * from msrfrms where id=@id", Me.dbConnection)
        c.Parameters.Add("id", DbType.Int32).Value = id
        Dim rdGenReader As SQLiteDataReader = c.ExecuteReader
        rdGenReader.Read()
        c.Dispose()
        msrfrms_SelectByID = New msrfrm
        msrfrms_SelectByID.id = rdGenReader("id")
        msrfrms_SelectByID.title = rdGenReader("title")
        msrfrms_SelectByID.remark = rdGenReader("remark")
        msrfrms_SelectByID.Questions = msrfrmques_SelectBy_msrfrmid(id)
        msrfrms_SelectByID.Stat = RowState.Edited
        rdGenReader.Dispose()


    End Function
#End Region

#Region "Measureform Questions"

    ''' <summary>
    ''' The caller must set msrfrmid first. The new row id is copied back into q.id so a later
    ''' update or delete can find the row.
    ''' </summary>
    Sub msrfrmquesInsert(ByVal q As msrfrmque)
        Dim c As New SQLiteCommand("Insert into  msrfrmques (msrfrmid,title,defaultopts,remark) values(@msrfrmid,@title,@defaultopts,@remark)", Me.dbConnection)
        c.Parameters.Add("msrfrmid", DbType.Int32).Value = q.msrfrmid
        c.Parameters.Add("title", DbType.String).Value = q.title
        ' The options are joined with ';' and then every ',' is doubled. For example, {"a", "b,c"}
        ' is stored as "a;b,,c". String.Join gives "" for no options (Mono's Join gives Nothing).
        c.Parameters.Add("defaultopts", DbType.String).Value = String.Join(";", q.defaultopts.ToArray).Replace(",", ",,")
        c.Parameters.Add("remark", DbType.String).Value = q.remark
        c.ExecuteNonQuery()
        c.Dispose()

        q.id = Me.dbConnection.LastInsertRowId
    End Sub


    Sub msrfrmquesUpdate(ByVal q As msrfrmque)
        Dim c As New SQLiteCommand("Update msrfrmques set msrfrmid=@msrfrmid,title=@title,defaultopts=@defaultopts,remark=@remark where id=@id", Me.dbConnection)
        c.Parameters.Add("@id", DbType.Int32).Value = q.id
        c.Parameters.Add("@msrfrmid", DbType.Int32).Value = q.msrfrmid
        c.Parameters.Add("@title", DbType.String).Value = q.title
        c.Parameters.Add("@defaultopts", DbType.String).Value = String.Join(";", q.defaultopts.ToArray)
        c.Parameters.Add("@remark", DbType.String).Value = q.remark
        c.ExecuteNonQuery()
        c.Dispose()
    End Sub

    Sub msrfrmquesDelete(ByVal q As msrfrmque)
        Dim c As New SQLiteCommand("Delete from msrfrmques where id=@id", Me.dbConnection)
        c.Parameters.Add("@id", DbType.Int32).Value = q.id
        c.ExecuteNonQuery()
        c.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds each question of the form and marks it Edited. defaultopts is split on ';' with
    ''' empty pieces dropped, so "a;;b" gives {"a","b"}. An empty or NULL value gives no options,
    ''' because DBNull's ToString is the empty string.
    ''' </summary>
    Function msrfrmques_SelectBy_msrfrmid(ByVal msrfrmid As Integer) As msrfrmques
        msrfrmques_SelectBy_msrfrmid = New msrfrmques
        Dim c As New SQLiteCommand("Select * from msrfrmques where msrfrmid=@msrfrmid", Me.dbConnection)
        c.Parameters.Add("@msrfrmid", DbType.Int32).Value = msrfrmid
        Dim dt As New DataTable
        dt.Load(c.ExecuteReader)
        c.Dispose()
        For Each r As DataRow In dt.Rows
            Dim q As New msrfrmque
            q.id = r("id")
            q.msrfrmid = r("msrfrmid")
            q.title = r("title")
            q.defaultopts.AddRange(r("defaultopts").ToString.Split({";"}, StringSplitOptions.RemoveEmptyEntries))
            ' A NULL remark (the column allows it) leaves the remark Nothing.
            If Not IsDBNull(r("remark")) Then q.remark = r("remark")
            q.Stat = RowState.Edited
            msrfrmques_SelectBy_msrfrmid.Add(q)


        Next
        dt.Dispose()

    End Function

#End Region

#Region "Voucher Method"

    Function VoucherCheackDuplicate(VC As Voucher) As Boolean
        Dim c As New SQLiteCommand("Select count(*) from Voucher where VcType=@VcType and VcNumber=@VcNumber and pkid != @pkid", Me.dbConnection)
        c.Parameters.Add("pkid", DbType.Int32).Value = VC.PkID
        c.Parameters.Add("VcType", DbType.Int32).Value = VC.VcType
        c.Parameters.Add("VcNumber", DbType.String).Value = VC.VCNumber
        ' SQLite returns count(*) as a 64-bit integer, which is why the result is held in a Long.
        Dim r As Long = c.ExecuteScalar
        c.Dispose()
        If r > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' count(*) comes back as a Long and is narrowed to Integer on return.
    ''' </summary>
    Function VoucherCount() As Integer
        Dim c As New SQLiteCommand("Select Count(*) from Voucher", Me.dbConnection)
        Dim o = c.ExecuteScalar
        c.Dispose()
        Return o
    End Function

#End Region


End Class


End Namespace
