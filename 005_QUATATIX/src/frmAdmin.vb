' Admin form for managing users, the user-authentication switch, and backup and restore of the
' data folder. A backup click disconnects the database and starts a background thread that zips
' the workspace folder to the chosen file. thCallBack then moves back to the main form's UI thread
' to hide the wait box, reconnect and report. The thBackup field serves as the busy flag for both
' backup and restore, and BackupError carries a failure message from the thread to the callback.
' Restore runs in the wkRestore worker; on completion it reconnects and reloads settings, the
' current user, company data, bookmarks and the user list.
Imports gbControls.gbButton
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common
Imports QUATATIX.bradeRix.DataAccess
Imports System.IO.Compression
Imports System.IO
Imports System.Threading
Public Class frmAdmin
    Dim BSUsers As New BindingSource
    Private TmpPath As String
    ''' <summary>
    ''' Its signature matches thCallBack, so the callback can queue itself onto the main form's
    ''' thread through BeginInvoke.
    ''' </summary>
    Public Delegate Sub DeligaateBackup(ByVal f As frmMain)
    ''' <summary>
    ''' Holds a value while a backup runs; only thCallBack sets it back to Nothing, on the UI
    ''' thread.
    ''' </summary>
    Private thBackup As Threading.Thread
    ''' <summary>
    ''' Written by the backup thread and read and cleared on the UI thread; Nothing means the last
    ''' backup succeeded.
    ''' </summary>
    Private BackupError As String
    ''' <summary>
    ''' arg(0) is the zip path, arg(1) the folder to pack and arg(2) the main form. An existing file
    ''' is deleted first because CreateFromDirectory fails when the destination already exists.
    ''' </summary>
    Public Sub BackupThred(ByVal arg() As Object)
        Try
            If IO.File.Exists(arg(0)) Then Kill(arg(0))
            ZipFile.CreateFromDirectory(arg(1), arg(0))
        Catch ex As Exception
            BackupError = ex.Message
        End Try
        ' Called after a failure too, so the wait box closes and the database is connected again.
        thCallBack(arg(2))
    End Sub
    Public Sub thCallBack(ByVal f As frmMain)
        ' From the backup thread this is True, so the call re-queues itself on f's UI thread and
        ' returns at once; that second call takes the Else branch.
        If f.InvokeRequired Then
            Dim d As New DeligaateBackup(AddressOf thCallBack)
            f.BeginInvoke(d, New Object() {f})
        Else
            f.HideWaiting()
            MyCompany.Database.ConnectDatabase()
            thBackup = Nothing
            If IsNothing(BackupError) Then
                MsgBox("Backup file created successfully.")
            Else
                MsgBox(BackupError, MsgBoxStyle.Critical)
                ' Cleared so the next backup reports success unless it sets a new error.
                BackupError = Nothing
            End If
        End If
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddUser.Click
        If frmUser.AddNew = Windows.Forms.DialogResult.OK Then LoadUsers()
    End Sub

    Private Sub frmAdmin_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadUsers()
    End Sub
    Private Sub LoadUsers()
        ' Any nonzero value ticks the box: 0 leaves it clear, while 1 or 2 tick it.
        txtEnbAuth.Checked = Not MyCompany.SysConfig.Item(SysConfigEnum.QUATATIX_USER_AUTH).IntVal = 0
        BSUsers.DataSource = MyCompany.Database.UsersSelectAll()
        ' Columns come from the designer, not from the fields of the returned data.
        dgUsers.AutoGenerateColumns = False
        dgUsers.DataSource = BSUsers
    End Sub

    Private Sub dgUsers_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgUsers.CellContentClick

    End Sub

    Private Sub dgUsers_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgUsers.CellFormatting
        ' Column 1 holds a numeric role; 0 and 1 are shown as role labels, and any other value is
        ' shown unchanged.
        If e.ColumnIndex = 1 Then
            Select Case e.Value
                Case 0
                    e.Value = "Luca administrator"
                Case 1
                    e.Value = "Luca user"
            End Select
        End If
    End Sub

    Private Sub cmdEditUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditUser.Click
        ' Current is Nothing when the grid has no rows.
        If IsNothing(BSUsers.Current) Then Exit Sub
        If frmUser.Edit(BSUsers.Current("id")) = Windows.Forms.DialogResult.OK Then LoadUsers()
    End Sub

    Private Sub cmdApplyUserSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdApplyUserSettings.Click
        If txtEnbAuth.Checked Then
            ' Enabling is refused only when both email and password are empty; if either one is
            ' set, it goes ahead.
            If MyCompany.User.email = "" And MyCompany.User.pwd = "" Then
                MsgBox("Please set password for administrator before enable user authentication.")
                Exit Sub
            End If
        End If
        ' Stored as 1 or 0 and saved to the database at once.
        MyCompany.SysConfig.Item(SysConfigEnum.QUATATIX_USER_AUTH).IntVal = IIf(txtEnbAuth.Checked, 1, 0)
        SysConfigBL.SaveConfig(MyCompany.SysConfig, MyCompany.Database)
    End Sub

    Private Sub txtEnbAuth_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtEnbAuth.CheckedChanged

    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles tabBack.Click

    End Sub

    Private Sub cmdSelPath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelPath.Click
        ' Slashes in the short date become dashes, since slashes cannot appear in a file name.
        SFDBackupFile.FileName = "LucaBackup_" & Now.ToShortDateString.Replace("/", "-")
        If SFDBackupFile.ShowDialog() = Windows.Forms.DialogResult.OK Then txtBackuppath.Text = SFDBackupFile.FileName
    End Sub

    Private Sub GbButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GbButton1.Click
        If txtBackuppath.Text = "" Then Beep() : Exit Sub
        ' thBackup is cleared when the backup has ended; until then clicks only beep.
        If Not IsNothing(thBackup) Then Beep() : Exit Sub
        TmpPath = txtBackuppath.Text
        ' These indexes must match the ones BackupThred reads.
        Dim args(2) As Object
        args(0) = txtBackuppath.Text
        args(1) = MyCompany.Database.GetWorkSpace("Quatatix Data")
        args(2) = frmMain
        ' The folder is zipped only while disconnected, and the thread starts only when the
        ' connection reports state 0, which is ConnectionState.Closed.
        MyCompany.Database.DisconnectDatabase()
        If MyCompany.Database.dbConnection.State = 0 Then
            frmMain.ShowWaiting("Please wait, creating database backup.")
            thBackup = New Threading.Thread(AddressOf Me.BackupThred)
            ' As a background thread it does not keep the process alive when the program exits.
            thBackup.IsBackground = True
            thBackup.SetApartmentState(ApartmentState.STA)
            thBackup.Start(args)
        End If
    End Sub

    ''' <summary>
    ''' Does the same delete-then-zip steps as BackupThred, reporting progress 1 before it starts.
    ''' </summary>
    Private Sub wkrBackup_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wkrBackup.DoWork
        Try
            Dim sP(1) As String

            sP(0) = e.Argument(0)
            sP(1) = e.Argument(1)
            wkrBackup.ReportProgress(1)
            If IO.File.Exists(sP(0)) Then Kill(sP(0))
            ZipFile.CreateFromDirectory(sP(1), sP(0))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub wkrBackup_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wkrBackup.RunWorkerCompleted
        frmMain.HideWaiting()
        MsgBox("Database backup completed successfully.")
        MyCompany.Database.ConnectDatabase()
    End Sub

    ''' <summary>
    ''' The database is disconnected while the backup file is put in place of the data folder.
    ''' </summary>
    Private Sub cmdRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRestore.Click
        ' Refused while a restore is running or a backup thread is active, so the two never touch
        ' the data folder at the same time.
        If wkRestore.IsBusy Or Not IsNothing(thBackup) Then Beep() : Exit Sub
        If ofdRestoreFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        MyCompany.Database.DisconnectDatabase()
        frmMain.ShowWaiting("Please wait, restoring database backup.")
        wkRestore.RunWorkerAsync(ofdRestoreFile.FileName)
    End Sub

    Private Sub wkRestore_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wkRestore.DoWork
        ' An exception thrown here reaches wkRestore_RunWorkerCompleted as e.Error.
        RestoreBackup(e.Argument)
    End Sub

    ''' <summary>
    ''' After a restore the program reads the restored settings, user and company again.
    ''' </summary>
    Private Sub wkRestore_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wkRestore.RunWorkerCompleted
        frmMain.HideWaiting()
        ' The reconnect happens before the error check, so the connection is reopened even after a
        ' failed restore.
        MyCompany.Database.ConnectDatabase()
        ' On failure the reloads below are skipped.
        If Not IsNothing(e.Error) Then MsgBox(e.Error.Message, MsgBoxStyle.Critical) : Exit Sub
        ReadCompanySettings()
        Try
            MyCompany.User.Load(MyCompany.Database)
        Catch ex As IndexOutOfRangeException
            ' A user added after the backup is not in it; the built-in user 1 goes on.
            MyCompany.User.id = 1
            MyCompany.User.Load(MyCompany.Database)
        End Try
        ' Refreshes the main form from the restored data.
        frmMain.ReadCompanyMeta()
        frmMain.LoadBookmarks()
        LoadUsers()
        MsgBox("Database restore completed successfully.")
    End Sub
End Class
