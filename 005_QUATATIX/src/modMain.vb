Imports QUATATIX.bradeRix
Imports System.IO.Compression

''' <summary>
''' The program's globals and the routines the forms share.
''' </summary>
Public Module modMain

    ''' <summary>
    ''' The open company: its database, settings, user, years and log. A field, because the forms
    ''' assign through it and pass its members ByRef.
    ''' </summary>
    Public MyCompany As ActvieCompany
    Public MyBookmarks As BookmarkBL
    ''' <summary>
    ''' The licence state; with no registration stored the program is the unregistered trial.
    ''' </summary>
    Public MyDbrt As New gbDbRepair
    Public IsRegistered As Boolean
    Public sSender As New SmsSender
    ''' <summary>
    ''' Shows the grids' id and state columns.
    ''' </summary>
    Public EngMode As Boolean = False

    ''' <summary>
    ''' The program's start: the splash while the company opens, then the main window.
    ''' </summary>
    <STAThread>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Dim splash As New frmFlash
        splash.Show()
        Application.DoEvents()
        Dim opened As Boolean = OpenCompany(Application.StartupPath)
        splash.Dispose()
        If opened Then Application.Run(frmMain)
    End Sub

    ''' <summary>
    ''' Reads the licence state, opens the database of the start folder (on the first run: a new
    ''' one or a restored backup), the settings, the log and the user. False when the user quits.
    ''' </summary>
    Public Function OpenCompany(ByVal StartPath As String) As Boolean
        ' CL reads the stored registration only when G holds the value it compares.
        MyDbrt.DBRT.G = "Vd@Vt_Sp020212"
        IsRegistered = MyDbrt.CL(MyDbrt.DBRT)

        MyCompany.Database = New gbDatabase(StartPath)
        If MyCompany.Database.isDatabaseExsits() Then
            MyCompany.Database.ConnectDatabase()
        Else
            Dim op = frmRestore.SelectDBOption()
            Select Case op.Tsk
                Case frmRestore.TaskEnum.NewCompanmy
                    MyCompany.Database.CreateDatabaseIfNotExsits()
                Case frmRestore.TaskEnum.Restore
                    Try
                        RestoreBackup(op.RestoreFile)
                    Catch ex As Exception
                        manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
                        Return False
                    End Try
                    MyCompany.Database.ConnectDatabase()
                Case Else
                    Return False
            End Select
        End If

        ReadCompanySettings()
        MyCompany.User = New user

        With sSender.Connection
            .BaseUrl = My.Settings.SmsGatewayUrl
            .Parameters.Add(New ConnectionParameter With {.Name = "user", .Value = My.Settings.SmsUsername, .ParameterType = ConnectionParameter.ParamterTypeEnum.Username})
            .Parameters.Add(New ConnectionParameter With {.Name = "pass", .Value = My.Settings.SmsPassword, .ParameterType = ConnectionParameter.ParamterTypeEnum.Password})
            .Parameters.Add(New ConnectionParameter With {.Name = "to", .ParameterType = ConnectionParameter.ParamterTypeEnum.Receipent})
            .Parameters.Add(New ConnectionParameter With {.Name = "text", .ParameterType = ConnectionParameter.ParamterTypeEnum.Message})
        End With

        If MyCompany.SysConfig(SysConfigEnum.Authentication).IntVal <> 0 Then
            Return frmLogin.ShowLogin() = DialogResult.OK
        End If
        ' Without the login the built-in user 1 works.
        MyCompany.User.id = 1
        MyCompany.User.Load(MyCompany.Database)
        Return True
    End Function

    ''' <summary>
    ''' Reads what the program keeps of the open database: the settings (an older database is
    ''' updated first), numbering, print setup, log and bookmarks. The start calls it, and the
    ''' restore of a backup again.
    ''' </summary>
    Public Sub ReadCompanySettings()
        MyCompany.SysConfig = New SysConfigBL
        SysConfigBL.Fill(MyCompany.SysConfig, MyCompany.Database)
        gbDatabase.CheckUpdates(MyCompany)
        MyCompany.MasterSetup = New MasterSetupBL
        MyCompany.MasterSetup.Load(MyCompany.Database)
        MyCompany.PrintSetup = MyCompany.Database.PrintSetupSelect()
        MyCompany.Company = New company
        MyCompany.ActiveFY = New FinancialYear
        MyCompany.FirstFY = New FinancialYear

        Dim logFile As String = MyCompany.Database.GetWorkSpace(gbDatabase.WorkSpace.ActionLogFile)
        MyCompany.log = If(IO.File.Exists(logFile), XmlSerializerX.Deserialize(Of gbLog)(logFile), Nothing)
        If MyCompany.log Is Nothing Then MyCompany.log = New gbLog
        MyBookmarks = New BookmarkBL
        MyBookmarks.FilePath = MyCompany.Database.GetWorkSpace(gbDatabase.WorkSpace.Workspace & "\Bookmarks.xml")
    End Sub

    ''' <summary>
    ''' Puts a backup (the zipped data folder that frmAdmin writes) in place of the data folder. It
    ''' is unpacked beside the folder first, so a file that holds no database leaves the data as
    ''' it was.
    ''' </summary>
    Public Sub RestoreBackup(ByVal BackupFile As String)
        Dim folder As String = MyCompany.Database.GetWorkSpace(gbDatabase.WorkSpace.File)
        Dim unpacked As String = folder & ".restore"
        If IO.Directory.Exists(unpacked) Then IO.Directory.Delete(unpacked, True)
        ZipFile.ExtractToDirectory(BackupFile, unpacked)
        If Not IO.File.Exists(unpacked & "\luca.gsqdb") Then
            IO.Directory.Delete(unpacked, True)
            Throw New IO.InvalidDataException("The file selected is not a backup of the company data.")
        End If
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.Move(unpacked, folder)
    End Sub

    ''' <summary>
    ''' The number of vouchers the unregistered trial may hold; past it an invoice is not saved.
    ''' </summary>
    Public Const TrialMaxVouchers As Integer = 100

    Public Function ReaachMaxUsageLimit() As Boolean
        Return Not IsRegistered AndAlso MyCompany.Database.VoucherCount() >= TrialMaxVouchers
    End Function

    ''' <summary>
    ''' Marks a report of the unregistered trial before it is compiled.
    ''' </summary>
    Public Sub RWM(ByVal r As Stimulsoft.Report.StiReport)
        If Not IsRegistered Then r("watermark") = MyDbrt.DBRT.B
    End Sub

    ''' <summary>
    ''' Writes the action log to the workspace; the start reads it back.
    ''' </summary>
    Public Sub SaveLog()
        XmlSerializerX.Serialize(MyCompany.log, MyCompany.Database.GetWorkSpace(gbDatabase.WorkSpace.ActionLogFile))
    End Sub

    ''' <summary>
    ''' Shows a message in the main window's status strip; callers on other threads are passed to
    ''' the window's thread.
    ''' </summary>
    Public Sub SetGlobalMessage(ByVal Format As String, ByVal ParamArray Args() As Object)
        Dim main = TryCast(Application.OpenForms("frmMain"), frmMain)
        If main Is Nothing Then Exit Sub
        If main.InvokeRequired Then
            main.BeginInvoke(New Action(Of String, Object())(AddressOf SetGlobalMessage), Format, Args)
            Exit Sub
        End If
        main.lblMessage.Text = String.Format(Format, Args)
        main.tmrMessage.Start()
    End Sub

End Module
