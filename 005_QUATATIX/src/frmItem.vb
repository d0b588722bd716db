' Edits a single item or service record in an MDI child window. Add or Edit binds every control to
' one item object through two BindingSources, one for its fields and one for its process rows;
' Edit then fills that object from the database before the form is shown. Save and Delete write
' the object back through its own database methods and tell the parent window, through the child
' linker, to refresh its grid. The audit log and status message are written from the item's
' SendToDBCompleted event, not from the button handlers. Per-form settings are read from a
' workspace file in the constructor and saved again when the user changes them.
Imports QUATATIX.bradeRix.Common
Public Class frmItem
    ''' <summary>
    ''' Access ID of Current UI
    ''' </summary>
    Public Const UID As String = "22200"
    ''' <summary>
    ''' Binding source for all the scalar item fields, set up once in BindControls.
    ''' </summary>
    Private bs As New BindingSource
    ''' <summary>
    ''' Wraps the item's process collection, so the grid row the user selects becomes Current and
    ''' cmdRemoveProcess knows which process to remove.
    ''' </summary>
    Private BSProcess As New BindingSource
    ''' <summary>
    ''' Configuration detail of this UI windows
    ''' </summary>
    Public MyConfig As ItemConfiguration
    ''' <summary>
    ''' The one item object every control is bound to. WithEvents lets Itm_SendToDBCompleted receive
    ''' save results. Add works on this fresh instance, and Edit loads into the same instance.
    ''' </summary>
    Private WithEvents Itm As New item
    ''' <summary>
    ''' It is used to handle task of other windows
    ''' </summary>
    Public cLinker As ChildLinker
    ''' <summary>
    ''' Gernerates log item for current task in the UI
    ''' </summary>
    ''' <param name="Task">Task made by user</param>
    ''' <returns>Log Item</returns>
    Private Function MyLog(ByRef Task As gbLogItem.ActionENum) As gbLogItem
        ' Values are read from Itm when the method is called, so a log built from the completion
        ' handler reflects the item as it stands after the save.
        Dim Lg As New gbLogItem
        Lg.Task = Task
        Lg.Form = Name
        Lg.MasterID = Itm.PkId
        Lg.MasterText = "Item/Service:" & Itm.title
        Lg.TimeStamp = Now
        Lg.User = MyCompany.User.id
        Return Lg
    End Function

    Public Sub New()
        ' The configuration is loaded before InitializeComponent, so MyConfig already exists while
        ' the designer code runs.
        GetFormConfig()
        InitializeComponent()
    End Sub

    Private Sub GetFormConfig()
        ' Looks up this form's saved configuration by UID in the Forms workspace folder. On first
        ' use nothing is found, so a default is created and saved at once, and later loads find
        ' it.
        Dim C As gbLocalConfiguration = gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(ItemConfiguration))
        If IsNothing(C) Then 'if config does not exist
            MyConfig = New ItemConfiguration 'make new configuratio object
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        Else
            ' DirectCast throws if the loaded object is not an ItemConfiguration.
            MyConfig = DirectCast(C, ItemConfiguration)
        End If
    End Sub

    Private Sub BindControls()
        ' Add and Edit both call this once, before loading data and before Show. A second call
        ' would add a second binding to the same control properties, which WinForms rejects with
        ' an exception.
        bs.DataSource = Itm
        Me.BSProcess.DataSource = Itm.ProcessColection
        dgProcess.DataSource = BSProcess
        txtSalesAcc.DisplayMember = "title"
        txtSalesAcc.ValueMember = "PkID"
        txtSalesAcc.DataSource = MyCompany.Database.AccountByTypeID(AccTypeIDEnum.Income, AccTypeIDEnum.Sales)
        txtPurchaseAcc.DisplayMember = "title"
        txtPurchaseAcc.ValueMember = "PkID"
        txtPurchaseAcc.DataSource = MyCompany.Database.AccountByTypeID(AccTypeIDEnum.Expenses)
        txtUnit.DisplayMember = "title"
        txtUnit.ValueMember = "id"
        txtUnit.DataSource = MyCompany.Database.UnitsSelect()
        txtTax.DisplayMember = "title"
        txtTax.ValueMember = "PkID"
        txtTax.DataSource = MyCompany.Database.AccountByTypeID(AccTypeIDEnum.CurrentLiability)
        ' OnPropertyChanged writes a selection into the item as soon as it changes. Bindings added
        ' without an update mode (CatID, unitid, price and others) use the default OnValidation
        ' and commit only when the control is validated.
        txtTax.DataBindings.Add("SelectedValue", bs, "taxId", True, DataSourceUpdateMode.OnPropertyChanged)
        txtCatID.DisplayMember = "title"
        txtCatID.ValueMember = "id"
        txtCatID.DataSource = MyCompany.Database.ItemCatsSelect
        txtMsrForm.DisplayMember = "title"
        txtMsrForm.ValueMember = "id"
        txtMsrForm.DataSource = MyCompany.Database.msrfrmsSelect()
        txtMsrForm.DataBindings.Add("SelectedValue", bs, "msrFrmId", True, DataSourceUpdateMode.OnPropertyChanged)
        txtItemName.DataBindings.Add("Text", bs.DataSource, "title")
        txtCode.DataBindings.Add("Text", bs, "code", True, DataSourceUpdateMode.OnPropertyChanged)
        txtCatID.DataBindings.Add("SelectedValue", bs, "CatID")
        txtRemark.DataBindings.Add("Text", bs.DataSource, "remark")
        txtUnit.DataBindings.Add("SelectedValue", bs, "unitid")
        txtSalesAcc.DataBindings.Add("SelectedValue", bs, "DefaultRevenueAcc", True, DataSourceUpdateMode.OnPropertyChanged)
        txtPurchaseAcc.DataBindings.Add("SelectedValue", bs, "DefaultExpenseAcc", True, DataSourceUpdateMode.OnPropertyChanged)
        txtPrice.DataBindings.Add("Value", bs, "price")
        txtDisc.DataBindings.Add("Value", bs, "discRate")
        ' isService receives the Key of the selected pair from the YesNoEnum list assigned just
        ' below.
        txtService.DataBindings.Add("SelectedValue", bs, "isService")
        txtService.DisplayMember = "Value"
        txtService.ValueMember = "Key"
        txtService.DataSource = EnumHelper.ToList(GetType(QUATATIX.bradeRix.Common.Common.YesNoEnum), False)
        txtPrdDuration.DataBindings.Add("Value", bs, "PrdDuration")
        txtprdCapPD.DataBindings.Add("Value", bs, "prdCapPD")
        ' A new item defaults to being a service. In Edit, the database load runs after this line.
        Itm.isService = YesNoEnum.Yes
    End Sub

    ''' <summary>
    ''' Grid columns are generated from the process objects once BSProcess is bound, so these
    ''' names must match the itemProcess properties. They are set here, when the form is shown,
    ''' because Mono builds the columns again then.
    ''' </summary>
    Private Sub SetProcessColumns()
        ' Key and state columns are hidden, so only SR, process name, rate and duration appear.
        dgProcess.Columns("PkID").Visible = False
        dgProcess.Columns("itemid").Visible = False
        dgProcess.Columns("ProcessId").Visible = False
        dgProcess.Columns("Stat").Visible = False
        dgProcess.Columns("sr").HeaderText = "SR"
        dgProcess.Columns("ProcessName").HeaderText = "Process"
        dgProcess.Columns("ProcessName").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgProcess.Columns("duration").HeaderText = "Dur. Days"
        dgProcess.Columns("rate").HeaderText = "Rate"
        ' Display order is fixed as SR, Process, Rate, Dur. Days, whatever order the properties
        ' have.
        dgProcess.Columns("sr").DisplayIndex = 0
        dgProcess.Columns("ProcessName").DisplayIndex = 1
        dgProcess.Columns("rate").DisplayIndex = 2
        dgProcess.Columns("duration").DisplayIndex = 3
    End Sub

    Sub Add(ByRef C As ChildLinker)
        cLinker = C
        BindControls()
        MdiParent = frmMain
        Show()
    End Sub

    Sub Edit(ByRef C As ChildLinker)
        cLinker = C
        BindControls()
        ' Edit sets the key and marks the row Alive before loading. ItemsSelectByID fills Itm in
        ' place, and the process rows go into ProcessColection, which BSProcess already wraps.
        ' Only items opened this way pass the Alive check in cmdDelete_Click.
        Itm.PkId = C.ContentID
        Itm.Stat = RowState.Alive
        MyCompany.Database.ItemsSelectByID(Itm)
        MyCompany.Database.ItemProcessesSelectByItemID(Itm)
        MdiParent = frmMain
        Show()
    End Sub

    ''' <summary>
    ''' Breaks child link and frees the memory occupied by binding source.
    ''' </summary>
    Private Sub frmItem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
        Dispose()
    End Sub

    Private Sub frmItem_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lnkUnits.TabStop = False
        ' The grid columns exist only after BindControls has bound BSProcess, and Add and Edit do
        ' that before Show, so Load is the first point where they can be set.
        SetProcessColumns()
    End Sub

    Private Sub txtService_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles txtService.SelectedValueChanged
        Dim v As Object = txtService.SelectedValue
        ' The service group's visibility follows the selected key. Any other value leaves it as it
        ' was.
        If v = 1 Then
            Me.gpService.Visible = True
        ElseIf v = 2 Then
            Me.gpService.Visible = False
        End If
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        ' Only the item name is checked here. Only gbException is caught, so any other exception
        ' from the save propagates.
        If txtItemName.Text = "" Then
            MsgBox("Item name is required!", MsgBoxStyle.Critical)
            txtItemName.Focus()
            Exit Sub
        End If

        Try
            Itm.SendToDB(MyCompany.Database)
            ' The parent grid is refreshed only after SendToDB returns without throwing.
            cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
            AfterSaveTask()
        Catch ex As gbException
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub AfterSaveTask()
        ' Only the first save of a new item triggers the configured close or new-form action;
        ' saving an existing item keeps the form open. Any other configured value does nothing.
        If Itm.PriviousStat = RowState.NewRow Then
            Select Case MyConfig.AfterSaveTask
                ' CloseForm just closes this form. NewForm first asks the linker to open a fresh
                ' form, then closes.
                Case gbLocalConfiguration.AfterSaveMasterTaskEnum.CloseForm
                    Me.Close()
                Case gbLocalConfiguration.AfterSaveMasterTaskEnum.NewForm
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Me.Close()
            End Select
        End If
    End Sub
    Private Sub GbButton1_Click(sender As Object, e As System.EventArgs) Handles cmdAddProcess.Click
        ' The new process takes the item's key and the next serial number: with three rows already
        ' present, sr becomes 4.
        Dim Pro As New itemProcess
        Pro.itemid = Itm.PkId
        Pro.sr = Itm.ProcessColection.Count + 1

        ' Done adds the process and recomputes PrdDuration from the whole collection. Focus moves
        ' to the duration box. Any other result discards Pro.
        Select Case frmAddProcess.SetProcess(Pro)
            Case MasterStatus.Done
                Itm.ProcessColection.Add(Pro)
                Itm.PrdDuration = Itm.ProcessColection.ProductionDuration
            Case MasterStatus.Focus
                txtPrdDuration.Focus()
        End Select
    End Sub

    Private Sub txtTax_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles txtTax.SelectedValueChanged
        If Not IsNothing(txtTax.SelectedItem) Then
            ' The tax list comes from AccountByTypeID and its items are cast to DataRowView; the
            ' cast throws for any other item type. A TaxRate of 5 shows as "5 %".
            Me.lblTaxRate.Text = DirectCast(Me.txtTax.SelectedItem, System.Data.DataRowView)("TaxRate") & " %"
        Else

            Me.lblTaxRate.Text = ""
        End If
    End Sub

    Private Sub txtMsrForm_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtMsrForm.Validating
    End Sub

    Private Sub lnkUnits_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUnits.LinkClicked
        ' After a unit is added, the list is reloaded so it includes the new one. DisplayMember
        ' and ValueMember are set before DataSource, as in BindControls.
        If frmUnit.Add = Windows.Forms.DialogResult.OK Then
            txtUnit.DisplayMember = "title"
            txtUnit.ValueMember = "id"
            txtUnit.DataSource = MyCompany.Database.UnitsSelect()
        End If
    End Sub

    Private Sub cmdRemoveProcess_Click(sender As System.Object, e As System.EventArgs) Handles cmdRemoveProcess.Click
        ' MoveToTrash is called while the row is still in the collection, and only then is the row
        ' removed from it.
        If Not IsNothing(BSProcess.Current) Then
            Itm.ProcessColection.MoveToTrash(Me.BSProcess.Current)
            Itm.ProcessColection.Remove(Me.BSProcess.Current)
        End If
    End Sub

    Private Sub txtUnit_Validated(sender As Object, e As System.EventArgs) Handles txtUnit.Validated
        ' SelectedIndex is -1 when nothing in the list is selected. The value then falls back to
        ' 1.
        If txtUnit.SelectedIndex = -1 Then
            txtUnit.SelectedValue = 1
        End If
    End Sub

    Private Sub txtTax_Validated(sender As Object, e As System.EventArgs) Handles txtTax.Validated
        ' With no tax account selected, the value falls back to AccountsEnum.ServiceTax.
        If txtTax.SelectedIndex = -1 Then
            txtTax.SelectedValue = AccountsEnum.ServiceTax
        End If
    End Sub

    Private Sub txtService_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtService.SelectedIndexChanged

    End Sub

    Private Sub txtTax_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtTax.SelectedIndexChanged

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' Closing still raises FormClosing, so the linker is told to break the link here too.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The completed action picks the log action and message. Any other RowState writes no log
    ''' entry.
    ''' </summary>
    Private Sub Itm_SendToDBCompleted(PkID As Long, ActionCompleted As RowState) Handles Itm.SendToDBCompleted
        Select Case ActionCompleted
            Case RowState.NewRow
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Add))
                SetGlobalMessage("Item '{0}' is created.", Itm.title)
            Case RowState.Deleted
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Delete))
                SetGlobalMessage("Item '{0}' is deleted.", Itm.title)
            Case RowState.ExistingRow
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Edit))
                SetGlobalMessage("Item '{0}' is updated.", Itm.title)
        End Select
    End Sub

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub cmdConfig_Click(sender As System.Object, e As System.EventArgs) Handles cmdConfig.Click
        ' ShowConfig gets the same MyConfig object inside an array, so its edits act on MyConfig
        ' directly. On OK the object is saved to the workspace file and the master setup entry is
        ' updated in the database.
        Dim Config() As Object = {MyConfig}

        If frmFormConfig.ShowConfig(Config) = DialogResult.OK Then
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
            MyCompany.MasterSetup.Item(MasterUIDEnum.CreateItemConfig).UpdateToDB(MyCompany.Database, False)
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        ' Only items loaded through Edit are Alive, so on a new item this button does nothing. A
        ' failed delete is logged with the item's state and key and then shown to the user.
        If Itm.Stat = RowState.Alive Then
            If MsgBox("Are you sure to delete this item?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    Itm.Delete(MyCompany.Database)
                    cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
                    Me.Close()
                Catch ex As gbException
                    MyCompany.log.AddEvent(Name, MyCompany.User.id, Itm.Stat, Itm.title & ":" & ex.Message, Itm.PkId)
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub

    Private Sub txtItemName_TextChanged(sender As Object, e As System.EventArgs) Handles txtItemName.TextChanged

    End Sub

    Private Sub txtItemName_Validated(sender As Object, e As System.EventArgs) Handles txtItemName.Validated
        ' An empty code is filled from the name, with spaces removed and the text lowercased. If
        ' CleanInput leaves "Blue Pen" unchanged, the code becomes "bluepen", and the
        ' OnPropertyChanged binding passes it on to the item.
        If txtCode.Text = "" Then txtCode.Text = manager.CleanInput(txtItemName.Text).Replace(" ", "").ToLower
    End Sub

    Private Sub txtMsrForm_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtMsrForm.SelectedIndexChanged

    End Sub

    Private Sub txtCode_TextChanged(sender As Object, e As System.EventArgs) Handles txtCode.TextChanged

    End Sub

    Private Sub txtCode_Validated(sender As Object, e As System.EventArgs) Handles txtCode.Validated
        ' The same rule runs when the code box is left empty, so clearing the code regenerates it
        ' from the name.
        If txtCode.Text = "" Then txtCode.Text = manager.CleanInput(txtItemName.Text).Replace(" ", "").ToLower
    End Sub

    Private Sub txtCode_Validating(sender As Object, e As System.EventArgs) Handles txtCode.Validating

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAddTemplate.LinkClicked
        ' After a new measurement form is added, the list is reloaded so the new form can be
        ' chosen.
        If frmMsrForm.AddNew() = Windows.Forms.DialogResult.OK Then
            txtMsrForm.DisplayMember = "title"
            txtMsrForm.ValueMember = "id"
            txtMsrForm.DataSource = MyCompany.Database.msrfrmsSelect()
        End If
    End Sub

    Private Sub lblPreview_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPreview.LinkClicked
        ' A preview opens only when a measurement form is selected.
        If IsNothing(txtMsrForm.SelectedValue) Then
        Else
            frmPreview.ShowPreview(txtMsrForm.SelectedValue)
        End If
    End Sub
End Class
