''' <summary>
''' Edits one customer account in a Windows Forms MDI child. Add or Edit fills the lookup combos,
''' prepares or loads the shared account object, binds the controls to it through two BindingSources
''' and shows the form. Save checks the title, fills a blank code, then sends the account to the
''' database. The account's SendToDBCompleted event then updates the customer code setup for new
''' rows, posts a status message and writes a log entry. A webcam photo is stamped with the name and
''' time and written to a file named after the code; removing it deletes the file at once for a new
''' account, or after the next save for a stored one.
''' </summary>
Public Class frmCustomer
    ''' <summary>
    ''' Keys this form's configuration file in the Forms workspace; GetFormConfig reads it and
    ''' cmdConfig_Click writes it.
    ''' </summary>
    Public Const UID As String = "21200"
    ''' <summary>
    ''' The single account the form edits. Both BindingSources wrap it, and WithEvents routes its
    ''' SendToDBCompleted event to cust_SendToDBCompleted.
    ''' </summary>
    Dim WithEvents cust As New account
    Dim WithEvents BS As New BindingSource
    ''' <summary>
    ''' Bound to cust.OpBalPost, so the amount type and amount edit the opening-balance voucher
    ''' rather than the account itself.
    ''' </summary>
    Dim BSOpBal As New BindingSource
    ''' <summary>
    ''' Set by Add or Edit. FormClosing calls it without a check, so one of them must run before the
    ''' form can close.
    ''' </summary>
    Dim cLinker As ChildLinker
    ''' <summary>
    ''' Photo path of a stored account that the user removed, kept until the next successful save;
    ''' an empty string means no pending deletion.
    ''' </summary>
    Dim PendingImageDelete As String = ""

    ''' <summary>
    ''' Builds a log entry from the current account (form name, key, "Customer:" plus title, time,
    ''' user); the caller adds it to the company log.
    ''' </summary>
    Private Function MyLog(ByRef Task As gbLogItem.ActionENum) As gbLogItem
        Dim l As New gbLogItem
        l.Task = Task
        l.Form = Me.Name
        l.MasterID = cust.PkId
        l.MasterText = "Customer:" & cust.title
        l.TimeStamp = Now
        l.User = MyCompany.User.id
        Return l
    End Function

    ''' <summary>
    ''' Both Add and Edit run this after ListMasters, so each combo already has its list and value
    ''' member when its SelectedValue binding is added. OnPropertyChanged pushes every edit into
    ''' cust at once, so cust holds the screen values when Save runs.
    ''' </summary>
    Private Sub BindControls()
        lblOpBalDiff.Text = manager.GetBalanceWithCur(MyCompany.Database.VoucherPostingGetOpBalDiff)
        lblStartDate.Text = "as on " & MyCompany.FirstFY.FyStartDate
        BS.DataSource = cust
        BSOpBal.DataSource = cust.OpBalPost
        txtAccCode.DataBindings.Add("Text", BS, "code", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCategory.DataBindings.Add("SelectedValue", BS, "catid", False, DataSourceUpdateMode.OnPropertyChanged)
        txtGender.DataBindings.Add("SelectedValue", BS, "gender", False, DataSourceUpdateMode.OnPropertyChanged)
        txtHonorific.DataBindings.Add("SelectedValue", BS, "honorific", False, DataSourceUpdateMode.OnPropertyChanged)
        txtMaritalStatus.DataBindings.Add("SelectedValue", BS, "maritalstatus", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTitle.DataBindings.Add("Text", BS, "title", False, DataSourceUpdateMode.OnPropertyChanged)
        txtAddress.DataBindings.Add("Text", BS, "address", False, DataSourceUpdateMode.OnPropertyChanged)
        txtContact.DataBindings.Add("Text", BS, "contact", False, DataSourceUpdateMode.OnPropertyChanged)
        txtMobile.DataBindings.Add("Text", BS, "mobile", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEmail.DataBindings.Add("Text", BS, "email", False, DataSourceUpdateMode.OnPropertyChanged)
        ' Formatting is enabled and Nothing is the null value both ways, so an account without a date
        ' of birth shows an empty box and an emptied box writes no date (Mono's default is DBNull).
        txtDOB.DataBindings.Add("Value", BS, "dob", True, DataSourceUpdateMode.OnPropertyChanged, Nothing).DataSourceNullValue = Nothing
        txtRemark.DataBindings.Add("Text", BS, "remark", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCountry.DataBindings.Add("SelectedValue", BS, "CountryId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtState.DataBindings.Add("SelectedValue", BS, "StateId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCity.DataBindings.Add("SelectedValue", BS, "CityId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCompany.DataBindings.Add("Text", BS, "Company", False, DataSourceUpdateMode.OnPropertyChanged)
        txtStatus.DataBindings.Add("SelectedValue", BS, "StatusTag", False, DataSourceUpdateMode.OnPropertyChanged)
        ' The picture is not bound. It is read once from the path in imageid, and later code keeps
        ' picCustomer and imageid in step by hand.
        picCustomer.Image = manager.GetImageFromPath(cust.imageid)
        txtAmtType.DataBindings.Add("SelectedValue", BSOpBal, "AmtType", False, DataSourceUpdateMode.OnPropertyChanged)
        txtOpeningBalance.DataBindings.Add("Value", BSOpBal, "TmpAmt", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    ''' <summary>
    ''' Prepares a blank account before binding. Its opening-balance voucher belongs to the first
    ''' financial year, and a code is drawn from the customer UID setup and shown in the code box.
    ''' </summary>
    Public Sub Add(ByRef c As ChildLinker)
        cLinker = c
        cust.acctype = 16
        cust.StatusTag = 1
        cust.OpBalPost.FyID = MyCompany.FirstFY.id
        ' One day before the first year's start date, so the opening balance falls before every
        ' date of that year.
        cust.OpBalPost.VcDate = DateAdd(DateInterval.Day, -1, MyCompany.FirstFY.FyStartDate)
        cust.OpBalPost.VcType = gbData.Common.Common.VoucherEnum.OpeningBalance
        cust.code = MyCompany.MasterSetup.GetUid(gbData.Common.Common.MasterUIDEnum.CustomerUID, MyCompany.Database)
        cust.GroupNature = AccTypes.GroupNatureEnum.Assets
        ListMasters()
        BindControls()
        MdiParent = frmMain
        Show()
    End Sub
    ''' <summary>
    ''' The key comes from the linker's ContentID, and Load reads the stored record before
    ''' BindControls so the controls show stored values.
    ''' </summary>
    Public Sub Edit(ByRef c As ChildLinker)
        cLinker = c
        ListMasters()
        cust.PkId = cLinker.ContentID
        cust.Load(MyCompany.Database)
        BindControls()
        MdiParent = frmMain
        Show()
    End Sub

    ''' <summary>
    ''' Enum-based combos use EnumHelper lists with Key as the stored value and Value as the
    ''' displayed text; the others use database rows.
    ''' </summary>
    Private Sub ListMasters()
        txtCategory.DataSource = MyCompany.Database.CustomerTypeSelectAll
        txtCategory.DisplayMember = "title"
        txtCategory.ValueMember = "PkID"
        txtCategory.DefaultValue = 1

        txtHonorific.DisplayMember = "Value"
        txtHonorific.ValueMember = "Key"
        txtHonorific.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.HonorificsEum), False)

        txtMaritalStatus.DisplayMember = "Value"
        txtMaritalStatus.ValueMember = "Key"
        txtMaritalStatus.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.MaritalStatusEnum), False)
        txtGender.DisplayMember = "Value"
        txtGender.ValueMember = "Key"
        txtGender.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.GenderEnum), False)

        txtCountry.DisplayMember = "title"
        txtCountry.ValueMember = "id"
        txtCountry.DataSource = MyCompany.Database.CountriesSelect
        ' States and cities are loaded in full; nothing here filters them by the chosen country or
        ' state.
        txtState.DataSource = MyCompany.Database.StatesSelect
        txtState.DisplayMember = "title"
        txtState.ValueMember = "id"
        txtCity.DataSource = MyCompany.Database.CitiesSelect
        txtCity.DisplayMember = "title"
        txtCity.ValueMember = "id"

        txtStatus.DisplayMember = "Value"
        txtStatus.ValueMember = "Key"
        txtStatus.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.StatusEnum), False)

        txtAmtType.DisplayMember = "Value"
        txtAmtType.ValueMember = "Key"
        txtAmtType.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.AmountEnum), False)
    End Sub

    Private Sub frmCustomer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtCategory.Focus()
    End Sub


    Private Sub frmCustomer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Breaks the link with the opener first. A photo taken for an account that was never saved is
    ''' then deleted, but only when DialogResult is Cancel.
    ''' </summary>
    Private Sub frmCustomer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
        If (Me.DialogResult = System.Windows.Forms.DialogResult.Cancel And cust.Stat = gbData.Common.Common.RowState.NewRow) Then ClearImage()
        Me.Dispose()
    End Sub

    Private Sub frmCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lnkNewCat_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNewCat.LinkClicked
    End Sub

    ''' <summary>
    ''' A blank title stops the save and focuses the title box. A gbException is shown and the form
    ''' stays open for correction; other exception types are not caught here.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If (txtTitle.Text = "") Then
            manager.MsgBox("Customer title is required!", MsgBoxStyle.OkOnly, "") : txtTitle.Focus() : Exit Sub
        End If
        If txtAccCode.Text = "" Then cust.code = MyCompany.MasterSetup.GetUid(gbData.Common.Common.MasterUIDEnum.CustomerUID, MyCompany.Database)
        Try
            cust.SendToDB(MyCompany.Database)
            ' Removed photos are deleted only after the record stops pointing at them, and never
            ' when the path equals the new imageid. Example: remove a photo, then take a new one;
            ' both use <Pictures>\<code>.jpg, so the deletion is skipped and the new file
            ' survives.
            If PendingImageDelete <> "" AndAlso PendingImageDelete <> cust.imageid AndAlso IO.File.Exists(PendingImageDelete) Then IO.File.Delete(PendingImageDelete)
            PendingImageDelete = ""
            ' The parent grid refreshes before AfterSaveTask, because that step may close the
            ' form.
            cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
            AfterSaveTask()
        Catch ex As gbException
            manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        txtAccCode.Text = cust.code
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' After a country is saved in frmCountry, the list is reloaded so the new country can be
    ''' picked.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim t As gbData.Common.Common.MasterStatus
        t = frmCountry.AddNew
        If t = gbData.Common.Common.MasterStatus.Saved Then
            txtCountry.DataSource = MyCompany.Database.CountriesSelect
            txtCountry.DisplayMember = "title"
            txtCountry.ValueMember = "id"
        End If
    End Sub

    Private Sub dgMsrFrm_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
    End Sub

    Private Sub txtHonorific_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHonorific.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Proceeds only when Stat is Modified, so an unsaved new account exits at once. Read-only
    ''' accounts (ReadOnlyAcc = 1) are refused, and the user must confirm. A gbException is written
    ''' to the event log with the state, title and message, then shown.
    ''' </summary>
    Private Sub GbButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If (cust.Stat <> gbData.Common.Common.RowState.Modified) Then Exit Sub
        If cust.ReadOnlyAcc = 1 Then manager.MsgBox("Read only account!", MsgBoxStyle.Critical, "") : Exit Sub
        If manager.MsgBox("Are you sure to delete this account?", MsgBoxStyle.YesNo, "") <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try : cust.Delete(MyCompany.Database) : cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing) : Me.Close()
        Catch ex As gbException
            MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, cust.Stat, cust.title & ":" & ex.Message, cust.PkId)
            manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
    End Sub

    ''' <summary>
    ''' ShowCam fills cus by reference; any result other than OK leaves the picture and imageid
    ''' unchanged.
    ''' </summary>
    Private Sub StartCam()
        Dim cus As Image = Nothing
        If frmCam.ShowCam(cus) <> Windows.Forms.DialogResult.OK Then Exit Sub

        'Write Text on Image
        Using g As Graphics = Graphics.FromImage(cus), f1 As New Font("Arial", 12, FontStyle.Bold), f2 As New Font("Arial", 8)
            ' Bold 12-point title at (10,10) with the 8-point timestamp below it at (10,30), each
            ' in a 200×50 box.
            g.DrawString(cust.title, f1, Brushes.Black, New Rectangle(10, 10, 200, 50))
            g.DrawString(Now, f2, Brushes.Black, New Rectangle(10, 30, 200, 50))
            ' Graphics.Save only records the drawing state; SaveImageToPath below writes the file.
            g.Save()
        End Using
        'Show on the picture box and update the customer picture path
        picCustomer.Image = cus
        ' The file name follows the code box, so every photo for the same code overwrites one file
        ' in the Pictures workspace.
        cust.imageid = MyCompany.Database.GetWorkSpace("Quatatix Data\Pictures") & "\" & txtAccCode.Text & ".jpg"
        ' The file is written now, before the account is saved, which is why FormClosing and the
        ' remove link may have to delete it.
        SaveImageToPath(picCustomer.Image, cust.imageid)
    End Sub
    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        StartCam()
    End Sub

    ''' <summary>
    ''' Deletes the file that imageid names, if it exists.
    ''' </summary>
    Private Sub ClearImage()
        If IO.File.Exists(cust.imageid) Then IO.File.Delete(cust.imageid)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If (manager.MsgBox("Are you sure?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.No) Then Exit Sub
        ' A new account's file is not referenced by any stored record, so it goes at once. A
        ' stored account's path waits in PendingImageDelete for cmdSave.
        If cust.Stat = gbData.Common.Common.RowState.NewRow Then ClearImage() Else PendingImageDelete = cust.imageid
        ' Clearing imageid changes only the in-memory account. The file of a saved account is
        ' deleted only after the next save, when the record stops pointing at it.
        cust.imageid = ""
        picCustomer.Image = Nothing
    End Sub


    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub BS_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.BindingManagerDataErrorEventArgs) Handles BS.DataError
    End Sub

    ''' <summary>
    ''' The configured post-save action: CloseForm closes the form; NewForm asks the linker for a
    ''' fresh form, then closes this one; any other value keeps it open.
    ''' </summary>
    Private Sub AfterSaveTask()
        Select Case MyConfig.AfterSaveTask
            Case gbLocalConfiguration.AfterSaveMasterTaskEnum.CloseForm : Me.Close()
            Case gbLocalConfiguration.AfterSaveMasterTaskEnum.NewForm : cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing) : Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Loaded by GetFormConfig in the constructor, before InitializeComponent runs.
    ''' </summary>
    Public MyConfig As CustomerConfiguration

    ''' <summary>
    ''' Edits this form's configuration and the customer UID setup in one dialog. The configuration
    ''' file is saved on every OK, but the setup is saved only as described below.
    ''' </summary>
    Private Sub cmdConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfig.Click
        Dim OriginalStartNumber As Integer
        Dim p As MasterSetup = MyCompany.MasterSetup.Item(gbData.Common.Common.MasterUIDEnum.CustomerUID)
        OriginalStartNumber = p.StartNum
        Dim d() As Object = {MyConfig, p}
        If frmFormConfig.ShowConfig(d) = Windows.Forms.DialogResult.OK Then
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
            If Not (OriginalStartNumber) = p.StartNum Then
                If manager.MsgBox("Starting number has been changed. This will reset counting." & vbNewLine & "Select Ok to continue and select Cancel to abort the operation.", MsgBoxStyle.OkCancel, "") = Windows.Forms.DialogResult.OK Then
                    ' A changed start number is accepted only after confirmation. PrvKey is then
                    ' set one below it; for example, a start of 500 gives PrvKey 499. If the user
                    ' cancels, nothing is written to the database.
                    p.PrvKey = p.StartNum - 1
                    p.UpdateToDB(MyCompany.Database, True)
                End If
            Else
                p.UpdateToDB(MyCompany.Database, False)
            End If
        End If
    End Sub
    Private Sub GetFormConfig()
        ' If no file exists yet, LoadFromFile's Nothing result is replaced by default settings,
        ' which are saved so the file is there next time.
        MyConfig = gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(CustomerConfiguration))
        If IsNothing(MyConfig) Then
            MyConfig = New CustomerConfiguration
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        End If
    End Sub

    Sub New()
        GetFormConfig()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs after the account's database action completes. Only a new row updates the customer code
    ''' setup, so edits and deletes never advance the counter.
    ''' </summary>
    Private Sub cust_SendToDBCompleted(ByVal PkID As Long, ByVal ActionCompleted As gbData.Common.Common.RowState) Handles cust.SendToDBCompleted
        Select Case ActionCompleted
            Case gbData.Common.Common.RowState.NewRow
                MyCompany.MasterSetup.Item(gbData.Common.Common.MasterUIDEnum.CustomerUID).UpdatePrvKey(MyCompany.Database)
                SetGlobalMessage("Customer account '{0}' created.", cust.title)
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Added))
            Case gbData.Common.Common.RowState.Modified
                SetGlobalMessage("Customer account '{0}' updated.", cust.title)
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Edited))
            Case gbData.Common.Common.RowState.Deleted
                SetGlobalMessage("Customer account '{0}' deleted.", cust.title)
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Deleted))
        End Select
    End Sub

    Private Sub txtDOB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDOB.TextChanged
    End Sub

    ''' <summary>
    ''' Same as LinkLabel7.
    ''' </summary>
    Private Sub StartWebcamToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartWebcamToolStripMenuItem.Click
        StartCam()
    End Sub
End Class
