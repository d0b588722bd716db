' Edits one account record in a Windows Forms child window that a ChildLinker opens through Add or
' Edit. Both entry points prepare the Acc business object and call BindControls. BindControls
' binds the controls to Acc through BS, and to its OpBalPost opening-balance posting through
' BSOpBal, so input reaches the object as it is typed. Choosing an account type shows or hides the
' detail groups and may preset the amount type. Saving validates Acc and sends it to the database;
' SendToDBCompleted then sets the status message and log entry, and the linker is told to refresh,
' open a new form or break the link.
Imports QUATATIX.bradeRix.Common

Public Class frmAccount

    ''' <summary>
    ''' Declared WithEvents so the PropertyChanged and SendToDBCompleted handlers below run; both
    ''' binding sources point at this one instance.
    ''' </summary>
    Private WithEvents Acc As New account
    Private BS As New BindingSource
    Private BSOpBal As New Windows.Forms.BindingSource

    ''' <summary>
    ''' Assigned only in Add or Edit and used on save, delete and close, so the form must be opened
    ''' through one of them.
    ''' </summary>
    Public cLinker As ChildLinker

    ''' <summary>
    ''' Key under which this form's local configuration file is saved and loaded in the Forms
    ''' workspace.
    ''' </summary>
    Public Const UID As String = "21201"
    ''' <summary>
    ''' Builds a log entry for the current account; MasterText joins the title with the type combo's
    ''' displayed text, for example title Cash and type Assets give "Account:Cash(Assets)".
    ''' </summary>
    Private Function MyLog(ByRef Task As gbLogItem.ActionENum) As gbLogItem
        Dim L As New gbLogItem
        L.Task = Task
        L.Form = Me.Name
        L.MasterID = Acc.PkId
        L.MasterText = "Account:" & Acc.title & "(" & txtType.Text & ")"
        L.TimeStamp = Now()
        L.User = MyCompany.User.id
        Return L
    End Function
    Public Sub New()
        ' Runs before InitializeComponent, which is safe because loading the configuration touches
        ' no controls.
        GetLocalConfig()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public MyConfig As AccountConfiguration
    ''' <summary>
    ''' When the load returns Nothing, a default configuration is created and saved at once, so the
    ''' next load finds a file.
    ''' </summary>
    Private Sub GetLocalConfig()
        MyConfig = gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(AccountConfiguration))

        If IsNothing(MyConfig) Then
            MyConfig = New AccountConfiguration
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        End If

    End Sub
    'TYPE MUST BE SET BEFORE CALLING THIS FUNCTION
    Public Sub Add(ByRef C As ChildLinker)
        ' The opening balance posting is dated one day before the first financial year starts, so
        ' it comes before every voucher of that year.
        cLinker = C
        Acc.OpBalPost.FyID = MyCompany.FirstFY.id
        Acc.OpBalPost.VcDate = DateAdd(DateInterval.Day, -1, MyCompany.FirstFY.FyStartDate)
        Acc.OpBalPost.VcType = gbData.Common.Common.VoucherEnum.OpeningBalance
        ' Controls are bound before the form is shown, so the user never sees unbound fields.
        BindControls()
        Me.MdiParent = frmMain
        Me.Show()
    End Sub
    Public Sub Edit(ByRef C As ChildLinker)
        cLinker = C
        ' PkId is set first because Load reads the record by it; setting it also raises
        ' PropertyChanged, which copies the id into OpBalPost.AccId.
        Acc.PkId = C.ContentID

        BindControls()
        Acc.Load(MyCompany.Database)
        ' Delete is enabled only on this edit path.
        cmdDelete.Enabled = True
        Me.MdiParent = frmMain
        Me.Show()
    End Sub
    Private Sub BindControls()
        ' Shows the company-wide opening balance difference next to the opening balance fields.
        lblOpBalDiff.Text = GetBalanceWithCur(MyCompany.Database.VoucherPostingGetOpBalDiff)
        lblStartDate.Text = "as on " & MyCompany.FirstFY.FyStartDate
        txtAmtType.DisplayMember = "Value"
        txtAmtType.ValueMember = "Key"
        ' The amount type list is built from AmountEnum as Key/Value pairs, which is why
        ' ValueMember is Key and DisplayMember is Value.
        txtAmtType.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.AmountEnum), False)

        txtType.DisplayMember = "Title"
        txtType.ValueMember = "id"
        txtType.DataSource = MyCompany.Database.acctypesSelect
        BS.DataSource = Acc
        BSOpBal.DataSource = Acc
        ' DataMember OpBalPost points the second source at the nested posting object, not at the
        ' account itself.
        BSOpBal.DataMember = "OpBalPost"

        ' OnPropertyChanged writes each edit into Acc immediately instead of waiting for the
        ' control to lose focus.
        txtTitle.DataBindings.Add("Text", BS, "Title", False, DataSourceUpdateMode.OnPropertyChanged)
        txtAccCode.DataBindings.Add("Text", BS, "code", False, DataSourceUpdateMode.OnPropertyChanged)
        txtType.DataBindings.Add("SelectedValue", BS, "acctype", False, DataSourceUpdateMode.OnPropertyChanged)
        txtAddress.DataBindings.Add("Text", BS, "address", False, DataSourceUpdateMode.OnPropertyChanged)
        txtContact.DataBindings.Add("Text", BS, "contact", False, DataSourceUpdateMode.OnPropertyChanged)
        txtMobile.DataBindings.Add("Text", BS, "mobile", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEmail.DataBindings.Add("Text", BS, "email", False, DataSourceUpdateMode.OnPropertyChanged)
        txtBankName.DataBindings.Add("Text", BS, "BankName", False, DataSourceUpdateMode.OnPropertyChanged)
        txtBankAccNum.DataBindings.Add("Text", BS, "BankAccountNumber", False, DataSourceUpdateMode.OnPropertyChanged)
        txtBankCode.DataBindings.Add("Text", BS, "BankCode", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCustom1.DataBindings.Add("Text", BS, "custom1", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCustom2.DataBindings.Add("Text", BS, "custom2", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCustom3.DataBindings.Add("Text", BS, "custom3", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCustom4.DataBindings.Add("Text", BS, "custom4", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCustom5.DataBindings.Add("Text", BS, "custom5", False, DataSourceUpdateMode.OnPropertyChanged)

        txtTaxClass.DataSource = MyCompany.Database.TaxCLassSelectAll
        txtTaxClass.DisplayMember = "title"
        txtTaxClass.ValueMember = "id"
        txtTaxClass.DataBindings.Add("SelectedValue", BS, "TaxClassID", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTaxRate.DataBindings.Add("Value", BS, "TaxRate", False, DataSourceUpdateMode.OnPropertyChanged)
        ' The amount type and opening balance bind to the posting, so they are saved as part of
        ' OpBalPost.
        txtAmtType.DataBindings.Add("SelectedValue", BSOpBal, "AmtType", False, DataSourceUpdateMode.OnPropertyChanged)
        txtOpeningBalance.DataBindings.Add("Value", BSOpBal, "TmpAmt", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub GbTextBox1_TextChanged(sender As Object, e As EventArgs) Handles txtTitle.TextChanged

    End Sub
    Private Sub frmAccount_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The linker is told to drop its link to this form before the form is disposed.
        cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
        Me.Dispose()
    End Sub

    Private Sub frmAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtType.SelectedIndexChanged

    End Sub

    Private Sub txtType_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtType.SelectedValueChanged
        ' SelectedValue can be Nothing while the list or binding is still being set up, so nothing
        ' is changed then.
        If Not IsNothing(txtType.SelectedValue) Then
            PromptForOtherInformation(CType(txtType.SelectedItem, DataRowView))
            ' The balance side is preset from the type's BalType only while the opening balance is
            ' zero, so a side chosen for an entered balance is kept.
            If txtOpeningBalance.Value = 0 Then txtAmtType.SelectedValue = CType(CInt(CType(txtType.SelectedItem, DataRowView)("BalType")), gbData.Common.Common.AmountEnum)
            Acc.GroupNature = CInt(txtType.SelectedItem("GroupNature"))
        End If
    End Sub
    ''' <summary>
    ''' Each Req column equal to 1 shows its group; any other value hides it.
    ''' </summary>
    Private Sub PromptForOtherInformation(ByVal itm As DataRowView)
        If itm("ReqConDetails") = 1 Then
            grpContactDetails.Visible = True
        Else
            grpContactDetails.Visible = False
        End If
        If itm("ReqTaxDetails") = 1 Then
            grpTax.Visible = True
        Else
            grpTax.Visible = False
        End If
        If itm("ReqBankDetails") = 1 Then
            grpBankDetails.Visible = True
        Else
            grpBankDetails.Visible = False
        End If
        If itm("ReqCustomDetails") = 1 Then
            grpCustomDetails.Visible = True
        Else
            grpCustomDetails.Visible = False
        End If
    End Sub
    Private Sub AfterSaveTask()
        ' Runs only when the save created a new account; after an update the form stays open
        ' whatever the setting.
        If Acc.PriviousStat = gbData.Common.Common.RowState.NewBusinessObject Then
            Select Case MyConfig.AfterSaveTask
                Case gbLocalConfiguration.AfterSaveMasterTaskEnum.CloseForm
                    Me.Close()
                Case gbLocalConfiguration.AfterSaveMasterTaskEnum.NewForm
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Me.Close()
            End Select
        End If

    End Sub
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' An empty code is filled from the title, lowercased and without spaces, for example "Cash
        ' In Hand" gives "cashinhand", before validation sees it.
        If txtAccCode.Text = "" Then txtAccCode.Text = txtTitle.Text.Replace(" ", "").ToLower
        Try
            ' Validate and SendToDB signal problems with a gbException. Its HResult picks the
            ' control to focus: 1 is the title, 2 the type and 3 the tax rate.
            Acc.Validate()
            Acc.SendToDB(MyCompany.Database)
            ' Reached only when the save did not throw, so the parent grid refreshes only after a
            ' successful save.
            cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
            AfterSaveTask()


        Catch gb As gbException
            manager.MsgBox(gb.Message, MsgBoxStyle.OkOnly, "")

            Select Case gb.HResult

                Case 1
                    txtTitle.Focus()
                Case 2
                    txtType.Focus()
                Case 3
                    txtTaxRate.Focus()
            End Select
        Finally


        End Try


    End Sub


    Private Sub txtType_Validated(sender As Object, e As EventArgs) Handles txtType.Validated

    End Sub

    Private Sub txtAmtType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAmtType.SelectedIndexChanged

    End Sub


    Private Sub GbNumBox1_TextChanged(sender As Object, e As EventArgs) Handles txtOpeningBalance.TextChanged

    End Sub

    Private Sub lblStartDate_Click(sender As Object, e As EventArgs) Handles lblStartDate.Click

    End Sub

    Private Sub lblBal_Click(sender As Object, e As EventArgs) Handles lblBal.Click

    End Sub

    Private Sub txtTaxRate_TextChanged(sender As Object, e As EventArgs) Handles txtTaxRate.TextChanged

    End Sub
    Private Sub lblTaxRate_Click(sender As Object, e As EventArgs) Handles lblTaxRate.Click

    End Sub
    Private Sub GbButton1_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Acc_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles Acc.PropertyChanged
        ' Keeps the posting's AccId in step whenever the account id changes, for example after
        ' loading or inserting.
        If e.PropertyName = "PkId" Then
            Acc.OpBalPost.AccId = Acc.PkId
        End If
    End Sub


    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub txtTaxClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTaxClass.SelectedIndexChanged

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Only records already in the database can be deleted; read-only accounts are refused and
        ' the refusal is logged.
        If Acc.Stat = gbData.Common.Common.RowState.ExistingBusinessObject Then
            If Acc.ReadOnlyAcc = gbData.Common.Common.YesNoEnum.Yes Then
                MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, Acc.Stat, Acc.title & ":" & "Read only account!", Acc.PkId)
                manager.MsgBox("Read only account!", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
            ' The delete runs only after the user confirms. On failure the form stays open and the
            ' error is both logged and shown.
            If manager.MsgBox("Are you sure to delete this account?", MsgBoxStyle.YesNo, "") = DialogResult.Yes Then
                Try
                    Acc.Delete(MyCompany.Database)
                    cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
                    Me.Close()
                Catch gb As gbException
                    MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, Acc.Stat, Acc.title & ":" & gb.Message, Acc.PkId)
                    manager.MsgBox(gb.Message, MsgBoxStyle.Critical, "")
                End Try

            End If
        End If
    End Sub


    Private Sub frmAccount_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd


    End Sub

    Private Sub FlowLayoutPanel1_AutoSizeChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub FlowLayoutPanel1_Resize(sender As Object, e As EventArgs)
        ' Centres the form on the primary screen's working area; for example, a 1920 pixel wide
        ' area and an 800 pixel wide form give x = 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2), (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2))
    End Sub

    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
        Dim strmx() As Object = {MyConfig}
        ' MyConfig is written back to its file only when the dialog returns OK.
        If frmFormConfig.ShowConfig(strmx) = DialogResult.OK Then
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        End If

    End Sub

    Private Sub Acc_SendToDBCompleted(PkID As Long, ActionCompleted As gbData.Common.Common.RowState) Handles Acc.SendToDBCompleted
        ' ActionCompleted, reported by Acc after a send, selects both the status message and the
        ' log action (add, update or delete).
        Select Case ActionCompleted
            Case gbData.Common.Common.RowState.NewBusinessObject
                SetGlobalMessage("Account '{0}' created.", Acc.title)
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Add))
            Case gbData.Common.Common.RowState.ExistingBusinessObject
                SetGlobalMessage("Account '{0}' updated.", Acc.title)
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Update))
            Case gbData.Common.Common.RowState.DeletedBusinessObject
                SetGlobalMessage("Account '{0}' deleted.", Acc.title)
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Delete))
        End Select
    End Sub

    Private Sub txtTitle_Validated(sender As Object, e As EventArgs) Handles txtTitle.Validated
        ' Fills the code as soon as the title loses focus, with the title first passed through
        ' CleanInput, so the user sees the derived code before saving.
        If txtAccCode.Text = "" Then txtAccCode.Text = CleanInput(txtTitle.Text).Replace(" ", "").ToLower
    End Sub
End Class
