' Edits one worker account in a modal dialog: Edit loads an existing account by id, and AddNew
' fills defaults for a new one with account type 26. Both fill the shared Wrkr object, then call
' BindControls to wire the controls to it through two BindingSources, then block in ShowDialog.
' Save checks the title, writes through SendToDB, and the SendToDBCompleted handler advances the
' account-code counter for new rows. The constructor loads or creates the form configuration, and
' the config button can save it and reset the code counter. Closing disposes the form, so each
' instance serves a single Edit or AddNew call.
Imports gbLocalConfiguration
Imports QUATATIX.bradeRix.Common


Public Class frmWorker

    ''' <summary>
    ''' Key under which this form's configuration file is stored in the Forms workspace folder.
    ''' </summary>
    Public Const UID As String = "21202"

    Public MyConfig As CustomerConfiguration

    ''' <summary>
    ''' If LoadFromFile returns Nothing, a default configuration is created and saved at once, so
    ''' later loads find a file.
    ''' </summary>
    Private Sub GetFormConfig()
        MyConfig = gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(CustomerConfiguration))
        If IsNothing(MyConfig) Then
            MyConfig = New CustomerConfiguration
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        End If
    End Sub
    ''' <summary>
    ''' Needs Wrkr already filled by Edit or AddNew, because the picture path and the
    ''' opening-balance object are read here. Run it only once per form, since adding a second
    ''' binding to the same control property throws.
    ''' </summary>
    Private Sub BindControls()
        lblStartDate.Text = "as on " & MyCompany.FirstFY.FyStartDate
        ' BS edits the account's own fields, and BSOpBal edits its opening-balance posting object.
        BS.DataSource = Wrkr
        BSOpBal.DataSource = Wrkr.OpBalPost

        ' Lookup lists get their DataSource before the SelectedValue bindings below, so bound ids
        ' can match a list item.
        txtCategory.DataSource = MyCompany.Database.ProcessSelect()
        txtCategory.DisplayMember = "title"
        txtCategory.ValueMember = "PkID"
        txtCategory.DefaultValue = 1

        ' Enum lists come as key/value pairs: Value is shown, and Key is written to the bound
        ' field.
        txtHonorific.DisplayMember = "Value"
        txtHonorific.ValueMember = "Key"
        txtHonorific.DataSource = EnumHelper.ToList(GetType(Common.HonorificsEum), False)

        txtMaritalStatus.DisplayMember = "Value"
        txtMaritalStatus.ValueMember = "Key"
        txtMaritalStatus.DataSource = EnumHelper.ToList(GetType(MaritalStatusEnum), False)

        txtGender.DisplayMember = "Value"
        txtGender.ValueMember = "Key"
        txtGender.DataSource = EnumHelper.ToList(GetType(GenderEnum), False)


        txtCountry.DataSource = MyCompany.Database.CountriesSelect()
        txtCountry.DisplayMember = "title"
        txtCountry.ValueMember = "id"

        txtState.DataSource = MyCompany.Database.StatesSelect()
        txtState.DisplayMember = "title"
        txtState.ValueMember = "id"

        txtCity.DataSource = MyCompany.Database.CitiesSelect()
        txtCity.DisplayMember = "title"
        txtCity.ValueMember = "id"

        txtStatus.DisplayMember = "Value"
        txtStatus.ValueMember = "Key"
        txtStatus.DataSource = EnumHelper.ToList(GetType(StatusEnum), False)

        txtAmtType.DisplayMember = "Value"
        txtAmtType.ValueMember = "Key"
        txtAmtType.DataSource = EnumHelper.ToList(GetType(AmountEnum), False)


        ' OnPropertyChanged writes each edit into Wrkr at once instead of waiting for the control
        ' to be validated.
        txtCategory.DataBindings.Add("SelectedValue", BS, "catid", False, DataSourceUpdateMode.OnPropertyChanged)
        txtAccountCode.DataBindings.Add("Text", BS, "code", False, DataSourceUpdateMode.OnPropertyChanged)

        txtGender.DataBindings.Add("SelectedValue", BS, "gender", False, DataSourceUpdateMode.OnPropertyChanged)
        txtHonorific.DataBindings.Add("SelectedValue", BS, "honorific", False, DataSourceUpdateMode.OnPropertyChanged)
        txtMaritalStatus.DataBindings.Add("SelectedValue", BS, "maritalstatus", False, DataSourceUpdateMode.OnPropertyChanged)

        txtTitle.DataBindings.Add("Text", BS, "Title", False, DataSourceUpdateMode.OnPropertyChanged)
        txtAddress.DataBindings.Add("Text", BS, "address", False, DataSourceUpdateMode.OnPropertyChanged)
        txtContact.DataBindings.Add("Text", BS, "contact", False, DataSourceUpdateMode.OnPropertyChanged)
        txtMobile.DataBindings.Add("Text", BS, "mobile", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEmail.DataBindings.Add("Text", BS, "email", False, DataSourceUpdateMode.OnPropertyChanged)

        ' Formatting is on with Nothing as the null value on both sides, so a cleared date box
        ' writes Nothing to dob (Mono's default data source null value, DBNull, fails on dob).
        txtDOB.DataBindings.Add("Value", BS, "dob", True, DataSourceUpdateMode.OnPropertyChanged, Nothing).DataSourceNullValue = Nothing
        txtRemark.DataBindings.Add("Text", BS, "remark", False, DataSourceUpdateMode.OnPropertyChanged)

        txtCountry.DataBindings.Add("SelectedValue", BS, "CountryId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtState.DataBindings.Add("SelectedValue", BS, "StateId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCity.DataBindings.Add("SelectedValue", BS, "CityId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtStatus.DataBindings.Add("SelectedValue", BS, "StatusTag", False, DataSourceUpdateMode.OnPropertyChanged)


        ' The picture is not data-bound; it is loaded from the stored path and changed only
        ' through the webcam and clear links.
        picWorker.Image = manager.GetImageFromPath(Wrkr.imageid)


        ' Amount type and opening amount bind through BSOpBal, so they land on Wrkr.OpBalPost
        ' rather than on the account.
        txtAmtType.DataBindings.Add("SelectedValue", BSOpBal, "AmtType", False, DataSourceUpdateMode.OnPropertyChanged)
        txtOpeningBalance.DataBindings.Add("Value", BSOpBal, "TmpAmt", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    ''' <summary>
    ''' Declared WithEvents so Wrkr_SendToDBCompleted runs after a database write.
    ''' </summary>
    Private WithEvents Wrkr As New account
    Dim BS As New BindingSource
    Dim BSOpBal As New BindingSource
    ''' <summary>
    ''' DialogResult starts as Cancel, so closing by any path other than a successful save or delete
    ''' returns Cancel. ID is not written back.
    ''' </summary>
    Public Function Edit(ByRef ID As Integer) As DialogResult
        DialogResult = DialogResult.Cancel
        Wrkr.PkId = ID
        Wrkr.Load(MyCompany.Database)
        BindControls()
        ShowDialog()
        Return DialogResult
    End Function
    ''' <summary>
    ''' The code is taken from the master counter only as a preview; the counter is advanced in the
    ''' completion handler after the insert.
    ''' </summary>
    Public Function AddNew() As DialogResult
        DialogResult = Windows.Forms.DialogResult.Cancel
        Wrkr.Stat = gbData.Common.Common.RowState.NewRow
        Wrkr.acctype = 26
        Wrkr.code = MyCompany.MasterSetup.GetUid(MasterUIDEnum.AccountCode, MyCompany.Database)
        Wrkr.StatusTag = 1
        Wrkr.OpBalPost.FyID = MyCompany.FirstFY.id
        ' The opening balance is dated one day before the first financial year starts, e.g. a
        ' start of 1 April gives 31 March.
        Wrkr.OpBalPost.VcDate = DateAdd(DateInterval.Day, -1, MyCompany.FirstFY.FyStartDate)
        Wrkr.OpBalPost.VcType = 12
        Wrkr.GroupNature = AccTypes.GroupNatureEnum.Dr
        BindControls()
        ShowDialog()
        Return DialogResult
    End Function
    Private Sub frmWorker_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
    Private Sub frmWorker_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' The title is the only required field; the form stays open with focus on it.
        If txtTitle.Text = "" Then
            manager.MsgBox("Customer title is required!", MsgBoxStyle.OkOnly, "")
            txtTitle.Focus()

            Exit Sub
        End If

        ' A cleared code is replaced with a freshly generated one rather than rejected.
        If txtAccountCode.Text = "" Then
            Wrkr.code = MyCompany.MasterSetup.GetUid(MasterUIDEnum.AccountCode, MyCompany.Database)

        End If

        ' Only gbException is caught here; the dialog stays open so the user can correct the data
        ' and save again.
        Try
            Wrkr.SendToDB(MyCompany.Database)
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As gbException
            manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub

    Private Sub lnkWebCam_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkWebCam.LinkClicked
        Dim img As Image = Nothing
        If frmCam.ShowCam(img) = Windows.Forms.DialogResult.OK Then
            Me.picWorker.Image = img
            ' The image is saved as a .jpg named after the current code text in the Pictures
            ' workspace, replacing any file of that name.
            Wrkr.imageid = MyCompany.Database.GetWorkSpace("Quatatix Data\Pictures") & "\" & txtAccountCode.Text & ".jpg"
            SaveImageToPath(picWorker.Image, Wrkr.imageid)
        End If
    End Sub

    Private Sub lnkClearImage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkClearImage.LinkClicked
        ' A failed file delete is reported, but the stored path and the picture are cleared
        ' anyway.
        If manager.MsgBox("Are you sure?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            System.IO.File.Delete(Wrkr.imageid)
        Catch ex As Exception
            manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try

        Wrkr.imageid = ""
        picWorker.Image = Nothing
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click_1(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' StartNum is captured before the dialog so a change made inside it can be detected
    ''' afterwards.
    ''' </summary>
    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
        Dim obj() As Object
        Dim _startnumber As Integer
        With MyCompany.MasterSetup.Item(MasterUIDEnum.AccountCode)
            _startnumber = .StartNum
            obj = {MyConfig, MyCompany.MasterSetup.Item(MasterUIDEnum.AccountCode)}
            If frmFormConfig.ShowConfig(obj) = Windows.Forms.DialogResult.OK Then
                ' The form configuration is saved as soon as the dialog returns OK, before the
                ' start-number prompt.
                gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
                If _startnumber <> .StartNum Then
                    If manager.MsgBox("Starting number has been changed. This will reset counting." &
                               vbCrLf & "Select Ok to continue and select Cancel to abort the operation.", MsgBoxStyle.OkCancel, "") = Windows.Forms.DialogResult.OK Then
                        ' Previous key becomes one below the new start, e.g. start 100 stores 99,
                        ' and the master entry is written with True. If the user picks Cancel, the
                        ' master entry is not written.
                        .PrvKey = .StartNum - 1
                        .UpdateToDB(MyCompany.Database, True)
                    End If
                Else
                    .UpdateToDB(MyCompany.Database, False)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The configuration is loaded before InitializeComponent; GetFormConfig uses no controls, so
    ''' this order works.
    ''' </summary>
    Sub New()
        Me.GetFormConfig()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Only rows already in the database can be deleted; a new, unsaved account returns
        ' silently.
        If Me.Wrkr.Stat <> gbData.Common.Common.RowState.ExistingRow Then Exit Sub
        If manager.MsgBox("Are you sure to delete this account?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            Wrkr.Delete(MyCompany.Database)
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As gbException
            ' The failure is logged with the user id, row state, title and message before it is
            ' shown.
            MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, Wrkr.Stat, Wrkr.title & ":" & ex.Message, Wrkr.PkId)
            manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try

    End Sub

    ''' <summary>
    ''' For a new row the code counter's previous key is updated here, after SendToDB succeeded,
    ''' rather than when the code was generated.
    ''' </summary>
    Private Sub Wrkr_SendToDBCompleted(ByVal PkID As Long, ByVal ActionCompleted As gbData.Common.Common.RowState) Handles Wrkr.SendToDBCompleted
        Select Case ActionCompleted
            Case RowState.NewRow
                MyCompany.MasterSetup.Item(MasterUIDEnum.AccountCode).UpdatePrvKey(MyCompany.Database)
                SetGlobalMessage("Worker account '{0}' created.", Wrkr.title)
            Case RowState.ModifiedRow
                SetGlobalMessage("Worker account '{0}' updated.", Wrkr.title)
            Case RowState.DeletedRow
                SetGlobalMessage("Worker account '{0}' deleted.", Wrkr.title)

        End Select
    End Sub

End Class
