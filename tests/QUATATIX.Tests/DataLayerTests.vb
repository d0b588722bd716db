Imports System.IO

''' <summary>
''' The data layer as the program joins it: a database made in an empty folder, business objects
''' sent to it and loaded back, and the errors the code reports.
''' </summary>
<TestFixture>
Public Class DataLayerTests
    ''' <summary>
    ''' A new folder under the temp path for each test, named with a GUID in "N" form (32 hex
    ''' digits), so tests never share a database.
    ''' </summary>
    Private Folder As String
    Private Db As gbDatabase

    <SetUp>
    Public Sub MakeDatabase()
        Folder = Path.Combine(Path.GetTempPath(), "quatatix-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        ' The database is created in the empty folder before each test; it already holds the
        ' seeded rows that the tests read or collide with.
        Db = New gbDatabase(Folder)
        Db.CreateDatabaseIfNotExsits()
    End Sub

    <TearDown>
    Public Sub DropDatabase()
        ' Disconnecting first stops the database file from being held open when the folder and its
        ' contents are deleted.
        Db.DisconnectDatabase()
        Directory.Delete(Folder, True)
    End Sub

    <Test>
    Public Sub NewDatabaseIsSeededAndCurrent()
        ' Each AccountsEnum member must be the PkID of its seeded account, so code may use enum
        ' values as account ids.
        Assert.That(Db.isDatabaseExsits(), Iz.True)
        ' CreateAccounts writes the default accounts in AccountsEnum order.
        For Each acc As AccountsEnum In [Enum].GetValues(GetType(AccountsEnum))
            Assert.That(CInt(Db.AccountSelectByID(acc)("PkID")), Iz.EqualTo(CInt(acc)))
        Next
        Assert.That(Db.PrintSetupSelect(), Iz.Not.Null)
        ' A company object is joined by hand to the database with a fresh SysConfigBL, which Fill
        ' loads; a new database must already record gbDatabase.DbVersion.
        Dim ac As New ActvieCompany With {.Database = Db, .SysConfig = New SysConfigBL}
        SysConfigBL.Fill(ac.SysConfig, Db)
        Assert.That(ac.SysConfig.Item(SysConfigEnum.DbVersion).IntVal, Iz.EqualTo(gbDatabase.DbVersion))
        ' A database at the current version is not updated again.
        gbDatabase.CheckUpdates(ac)
        Assert.That(ac.SysConfig.Item(SysConfigEnum.DbVersion).IntVal, Iz.EqualTo(gbDatabase.DbVersion))
    End Sub

    <Test>
    Public Sub CompanyYearAndAccountRoundTrip()
        Dim cmp As New company With {.Title = "Stitch Well", .Address = "Main Road", .Contact = "1", .Email = "a@b.c",
            .Website = "w", .taxRegNum = "T1", .currencySymbol = "$", .currencyFormalName = "Dollar",
            .currencyDecimalPortion = "Cent", .CurrentDate = New Date(2026, 4, 2), .cntID = 1,
            .Culture = "en-US", .DateFormat = "dd/MM/yyyy"}
        ' The company is saved, then read into a fresh object, so the asserts see stored values
        ' and CompanySelect must report ErrorCodes.OK.
        cmp.SendToDB(Db)
        Dim back As New company
        Assert.That(Db.CompanySelect(back), Iz.EqualTo(ErrorCodes.OK))
        Assert.That(back.Title, Iz.EqualTo("Stitch Well"))
        Assert.That(back.CurrentDate, Iz.EqualTo(New Date(2026, 4, 2)))

        Dim fy As New FinancialYear With {.FyStartDate = New Date(2026, 4, 1), .FyEndDate = New Date(2027, 3, 31),
            .Status = LockEnum.Unlocked, .BookName = "2026-27"}
        ' FyInsert must set fy.id, since the next calls use it as the key.
        Db.FyInsert(fy)
        Db.ActiveFyIDUpdate(fy.id)
        Db.CompanySelect(back)
        Assert.That(back.ActiveFyID, Iz.EqualTo(fy.id))
        ' Only the id is set, so the dates and book name asserted below come from Load.
        Dim fyBack As New FinancialYear With {.id = fy.id}
        fyBack.Load(Db)
        Assert.That(fyBack.FyEndDate, Iz.EqualTo(New Date(2027, 3, 31)))
        Assert.That(fyBack.BookName, Iz.EqualTo("2026-27"))

        Dim acc As New account With {.title = "Rent", .code = "rent", .acctype = AccTypesEnum.IndirectExpenses}
        ' The opening-balance posting needs the year's id before the account is sent.
        acc.OpBalPost.FyID = fy.id
        acc.SendToDB(Db)
        Dim accBack As New account With {.PkId = acc.PkId}
        accBack.Load(Db)
        Assert.That(accBack.title, Iz.EqualTo("Rent"))
        ' acctype is read back as a number, so the expected enum is compared as Integer.
        Assert.That(accBack.acctype, Iz.EqualTo(CInt(AccTypesEnum.IndirectExpenses)))
    End Sub

    <Test>
    Public Sub DuplicateAccountCodeIsRefusedWithItsFieldName()
        ' "cash" is already the code of a seeded account, so sending this account breaks the
        ' unique code and the error names the field.
        Dim acc As New account With {.title = "Second cash", .code = "cash", .acctype = AccTypesEnum.CashinHand}
        Dim ex = Assert.Throws(Of gbException)(Sub() acc.SendToDB(Db))
        Assert.That(ex.Message, Iz.EqualTo("Account Code must've a unique value!"))
        ' A failure that names no field, as a foreign key one, keeps the driver's message.
        Dim fk = Assert.Throws(Of System.Data.SQLite.SQLiteException)(Sub() Db.ExecuteSql("insert into VoucherPosting (VcId) values (999)"))
        Dim ed As New ErrorDetailDiscription
        ed.GetSqliteExceptionDetails(fk)
        Assert.That(ed.ErrorMessage, Iz.EqualTo(fk.Message))
    End Sub
End Class
