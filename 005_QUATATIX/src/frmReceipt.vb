' Windows form for entering, editing, saving, printing and deleting a receipt voucher as an MDI
' child. A caller opens it through Add or Edit. Each builds the Voucher VC and two BindingSources,
' one for the header and one for its SundryPostings list, before BindControls binds the controls
' to them. Postings are added or edited through frmAddPosting, and the grid's summary row is
' recomputed from VC after each change. Saving checks the balance, writes the voucher and its
' postings in one database transaction, notifies the parent through cLinker, then runs the
' after-save action chosen in MyConfig.
Imports System.Threading
Imports Stimulsoft.Report
Imports QUATATIX.modMain
Imports QUATATIX.manager
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common
Imports QUATATIX.bradeRix.Ops.Modules.account
Imports QUATATIX.bradeRix.Ops.modules

Public Class frmReceipt
    ''' <summary>
    ''' Key under which this form's configuration file is loaded and saved in the workspace forms
    ''' folder.
    ''' </summary>
    Public Const UID As String = "13200"

#Region "Prop"
    ''' <summary>
    ''' Declared WithEvents so VC_SendToDBCompleted can react when the voucher is written.
    ''' </summary>
    Private WithEvents VC As Voucher
    ''' <summary>
    ''' BS binds the voucher header fields and BSPostings binds VC's SundryPostings list, so grid
    ''' edits and additions go straight into the voucher.
    ''' </summary>
    Private BS As BindingSource
    Private BSPostings As BindingSource
    Dim WithEvents cLinker As ChildLinker

    Public MyConfig As ReceiptConfiguration
    ''' <summary>
    ''' Reads the saved configuration for UID. If nothing is returned, it creates a default
    ''' configuration and writes it at once, so later loads find a file.
    ''' </summary>
    Private Sub GetFormConfig()
        MyConfig = CType(gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(ReceiptConfiguration)), ReceiptConfiguration)
        If IsNothing(MyConfig) Then
            MyConfig = New ReceiptConfiguration()
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        End If
    End Sub
#End Region

#Region "Init"
    ''' <summary>
    ''' Must run after BS and BSPostings exist, because every binding here points at them.
    ''' </summary>
    Private Sub BindControls()
        SetDateFormat(New gbDateTimePicker() {txtDate})

        ' Limits date entry to the active financial year, so a voucher cannot be dated outside it.
        txtDate.MinDate = MyCompany.ActiveFY.FyStartDate
        txtDate.MaxDate = MyCompany.ActiveFY.FyEndDate

        ' OnPropertyChanged pushes each edit into VC immediately rather than on focus loss, so the
        ' save code reads current values.
        txtReceiptNum.DataBindings.Add("text", BS, "VCNumber", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDate.DataBindings.Add("Value", BS, "VCDate", True, DataSourceUpdateMode.OnPropertyChanged)
        txtRemark.DataBindings.Add("Text", BS, "Remark", False, DataSourceUpdateMode.OnPropertyChanged)


        dgPostings.Grid.AutoGenerateColumns = False
        dgPostings.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        ' The column order set here (0 Dr/Cr, 1 Account, 2 dr, 3 cr) is what
        ' dgPostings_CellFormatting and the summary cell indexes 2 and 3 rely on.
        Using col As New DataGridViewTextBoxColumn
            col.Name = "AmtType"
            col.DataPropertyName = "AmtType"
            col.HeaderText = "Dr/Cr"
            dgPostings.Grid.Columns.Add(col)
        End Using
        Using col As New DataGridViewTextBoxColumn
            col.Name = "AccName"
            col.DataPropertyName = "AccName"
            col.HeaderText = "Account"
            dgPostings.Grid.Columns.Add(col)
        End Using
        Using col As New DataGridViewTextBoxColumn
            col.Name = "dr"
            col.DataPropertyName = "dr"
            col.HeaderText = "Dr."
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgPostings.Grid.Columns.Add(col)
        End Using
        Using col As New DataGridViewTextBoxColumn
            col.Name = "cr"
            col.DataPropertyName = "cr"
            col.HeaderText = "Cr."
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            col.DefaultCellStyle.FormatProvider = New gbColumnFormatter
            col.DefaultCellStyle.Format = "{0:AMT}"
            dgPostings.Grid.Columns.Add(col)
        End Using
        dgPostings.DataSource = BSPostings

        ' One summary row across four columns; cells 2 and 3 hold the debit and credit totals
        ' written by SummaryCellSetValue elsewhere.
        dgPostings.AddSummaryRows(1)
        dgPostings.AddSummaryColumns(4)
        dgPostings.RowHeader(0).Text = "Total"
        dgPostings.SummaryCell(0, 2).TextAlign = ContentAlignment.MiddleRight
        dgPostings.SummaryCell(0, 3).TextAlign = ContentAlignment.MiddleRight

    End Sub
#End Region

#Region "New Voucher"
    ''' <summary>
    ''' Starts a new receipt. It takes the next receipt number from the master setup and uses the
    ''' company's current date. That number is only marked as used when the voucher is first saved,
    ''' in VC_SendToDBCompleted.
    ''' </summary>
    Public Sub Add(ByRef c As ChildLinker)
        cLinker = c

        VC = New Voucher
        BS = New BindingSource(VC, "")
        BSPostings = New BindingSource(VC, "SundryPostings")

        VC.UserId = MyCompany.User.id
        VC.FyID = MyCompany.Company.ActiveFyID
        VC.VcType = VoucherEnum.Receipt
        VC.VCNumber = MyCompany.MasterSetup.GetUid(MasterUIDEnum.Receipt, MyCompany.Database)

        VC.VcDate = MyCompany.Company.CurrentDate

        BindControls()
        Me.MdiParent = frmMain
        Me.Show()


    End Sub
#End Region

#Region "Edit Voucher"
    ''' <summary>
    ''' Opens an existing voucher whose key comes from cLinker.ContentID. It loads the header, then
    ''' the postings stored with the VCPostSundry type, and shows their debit and credit totals in
    ''' the summary row.
    ''' </summary>
    Public Sub Edit(ByRef c As ChildLinker)
        cLinker = c
        cLinker.Form = Me
        VC = New Voucher
        BS = New BindingSource(VC, "")
        BSPostings = New BindingSource(VC, "SundryPostings")

        VC.PkID = CType(cLinker.ContentID, Integer)
        VC.Load(MyCompany.Database)
        VoucherPostingBL.Load(VC.PkID, PostEnum.VCPostSundry, MyCompany.Database, BSPostings)
        BindControls()

        Dim GroupNumberOfRows, gCrTotal, gDrTotal As Decimal
        gDrTotal = VC.SundryPostingsDebitCount
        gCrTotal = VC.SundryPostingsCreditCount
        GroupNumberOfRows = VC.SundryPostingsAmountCount
        dgPostings.SummaryCellSetValue(0, 2, gDrTotal, True)
        dgPostings.SummaryCellSetValue(0, 3, gCrTotal, True)

        Me.MdiParent = frmMain

        Me.Show()

    End Sub
#End Region

#Region "Form Events"
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
        Me.Dispose()
    End Sub

    Private Sub frmReceipt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

    End Sub

    Private Sub frmReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

#Region "Grid Events"
    Private Sub GbButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GbButton1.Click
        ' Prepares a new posting that continues the numbering after the existing postings. Its
        ' side and amount are prefilled from the current balance value so the new line can offset
        ' it.
        Dim C As New VoucherPosting
        C.sr = VC.SundryPostings.Count + 1
        C.PostType = PostEnum.VCPostReceipt
        C.VcDate = VC.VcDate

        Dim GroupNumberOfRows, gCrTotal, gDrTotal As Decimal
        gDrTotal = VC.SundryPostingsDebitCount
        gCrTotal = VC.SundryPostingsCreditCount
        GroupNumberOfRows = VC.SundryPostingsAmountCount

        ' Worked example: a balance value of 250 gives a Dr line with 250 prefilled, -250 gives a
        ' Cr line with 250, and 0 gives a Cr line with no amount preset.
        Select Case GroupNumberOfRows
            Case Is = 0
                C.AmtType = AmountEnum.Cr
            Case Is > 0
                C.AmtType = AmountEnum.Dr
                C.TmpAmt = CType(GroupNumberOfRows, Double)
            Case Is < 0
                C.AmtType = AmountEnum.Cr
                C.TmpAmt = CType(-GroupNumberOfRows, Double)
        End Select

        ' The posting is added to the voucher only if the dialog ends with Done; on Canceled
        ' nothing changes.
        Select Case frmAddPosting.Add(C, MyConfig)
            Case MasterStatus.Canceled

            Case MasterStatus.Done
                BSPostings.Add(C)

                gDrTotal = VC.SundryPostingsDebitCount
                gCrTotal = VC.SundryPostingsCreditCount
                dgPostings.SummaryCellSetValue(0, 2, gDrTotal, True)
                dgPostings.SummaryCellSetValue(0, 3, gCrTotal, True)
        End Select
    End Sub

    ''' <summary>
    ''' Columns 2 and 3 are the dr and cr columns, shown through gbColumnFormatter's AMT format.
    ''' </summary>
    Private Sub dgPostings_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgPostings.CellFormatting
        Select Case e.ColumnIndex
            Case 2
                e.Value = String.Format(String.Format(New gbColumnFormatter, "{0:AMT}", e.Value))
            Case 3
                e.Value = String.Format(String.Format(New gbColumnFormatter, "{0:AMT}", e.Value))
        End Select
    End Sub

    Private Sub dgPostings_GridDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgPostings.GridDoubleClick
        SelectPosting()
    End Sub

    Private Sub dgPostings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgPostings.Load

    End Sub
#End Region

#Region "Save Task"
    ''' <summary>
    ''' Returns the account of the first posting, or 0 when there is none. Save stores it as the
    ''' voucher's other party.
    ''' </summary>
    Private Function GetFirstAccID() As Integer
        If Not IsNothing(VC.SundryPostings.First) Then
            Return VC.SundryPostings.First.AccId
        Else
            Return 0
        End If

    End Function
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'No Postings
        Dim gDif As Decimal = VC.SundryPostingsAmountCount
        ' A single line balances only at zero, so it counts as no posting too.
        If VC.SundryPostings.Count < 2 And gDif = 0 Then
            MsgBox("No posting to voucher!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        'Test For Non-balance
        If gDif <> 0 Then
            MsgBox("Debits must equal credits!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        VC.A_AccID = GetFirstAccID()  'First Account Selected is the other party
        ' The voucher total is the debit side, which equals the credit side once the balance test
        ' has passed.
        VC.gtotal = VC.SundryPostingsDebitCount

        MyCompany.Database.BeginTransaction()
        Try

            ' The voucher is written first so VC.PkID is available to tag each posting below.
            VC.SendToDB(MyCompany.Database)

            ' Each posting gets a reference account. The first line points to the second line's
            ' account, and every other line points to the first's. For postings A, B and C, A
            ' refers to B while B and C refer to A.
            Dim AccCash, AccBank As Integer
            AccCash = VC.SundryPostings.Item(0).AccId
            AccBank = VC.SundryPostings.Item(1).AccId

            Dim SrNo As Integer = 0
            For Each P As VoucherPosting In VC.SundryPostings
                ' Postings are renumbered from 1 in list order, which fills any gaps left by
                ' removed lines.
                SrNo += 1
                P.sr = SrNo
                If P.sr = 1 Then
                    P.RefAccID = AccBank
                Else
                    P.RefAccID = AccCash
                End If

                P.VcId = VC.PkID
                P.VcType = VC.VcType
                P.VcDate = VC.VcDate
                P.FyID = VC.FyID
                ' Postings are stored as VCPostSundry, replacing the VCPostReceipt type given when
                ' they were added. Edit and PrintReport both select postings by VCPostSundry.
                P.PostType = PostEnum.VCPostSundry
                P.SendToDB(MyCompany.Database)
            Next
            ' Lines removed in the grid were kept in the trash list. They are written here with
            ' the Removed state, so deletions are saved in the same transaction.
            For Each P As VoucherPosting In VC.SundryPostings.TrashedItems
                P.Stat = RowState.Removed
                P.SendToDB(MyCompany.Database)
            Next

            ' The parent grid is notified only after the commit; a failure rolls back every write.
            MyCompany.Database.CommitTransaction()
        Catch
            MyCompany.Database.RollbackTransaction()
            ' Rethrows after rolling back, so the parent is not notified and the after-save action
            ' does not run.
            Throw
        End Try
        cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
        AfterSaveTask()

    End Sub
    Private Sub GbTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "Select Event"
    Private Sub SelectPosting()
        ' Reopens the selected posting in the same dialog. Edits apply to the bound object, so
        ' only the totals need refreshing afterwards.
        If Not IsNothing(BSPostings.Current) Then
            Dim C As VoucherPosting = CType(BSPostings.Current, VoucherPosting)

            Select Case frmAddPosting.Add(C, MyConfig)
                Case MasterStatus.Done
                    Dim gDCount As Decimal = VC.SundryPostingsDebitCount
                    Dim gCCount As Decimal = VC.SundryPostingsCreditCount

                    dgPostings.SummaryCellSetValue(0, 2, gDCount, True)
                    dgPostings.SummaryCellSetValue(0, 3, gCCount, True)
            End Select

        End If

    End Sub
#End Region

    Private Sub dgPostings_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgPostings.MouseDoubleClick
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If IsNothing(BSPostings.Current) Then Exit Sub
        Dim P As VoucherPosting = CType(BSPostings.Current, VoucherPosting)
        ' The posting goes to the trash before leaving the binding list, so cmdSave_Click can
        ' still write its removal.
        VC.SundryPostings.MoveToTrash(P)
        BSPostings.RemoveCurrent()

        Dim gDCount As Decimal = VC.SundryPostingsDebitCount
        Dim gCCount As Decimal = VC.SundryPostingsCreditCount

        dgPostings.SummaryCellSetValue(0, 2, gDCount, True)
        dgPostings.SummaryCellSetValue(0, 3, gCCount, True)

    End Sub

#Region "Print Report"
    Dim WithEvents rpt As StiReport
    ''' <summary>
    ''' Builds a dataset with the voucher header as dsVoucher and its VCPostSundry postings as
    ''' dsPostings. It loads and compiles the report file named in MyConfig, fills company and
    ''' currency variables, then previews or prints.
    ''' </summary>
    Private Sub PrintReport(ByVal WithPreview As Boolean)
        'Init Report
        rpt = New StiReport
        MyCompany.PrintSetup = MyCompany.Database.PrintSetupSelect()
        'Culture As Current Uculture info
        rpt.GlobalizationManager.Culture = Threading.Thread.CurrentThread.CurrentCulture
        'inject data
        Dim ds As New DataSet
        Dim dt As New DataTable
        ds.Tables.Add(MyCompany.Database.Voucher_SelectHederByID(VC.PkID))
        ds.Tables(0).TableName = "dsVoucher"
        ds.Tables.Add(MyCompany.Database.VoucherPostingSelVcIdID_n_PostType(VC.PkID, PostEnum.VCPostSundry))
        ds.Tables(1).TableName = "dsPostings"
        'Load Report
        rpt.Load(MyConfig.ReportPath)
        'Compile Report
        rpt.Compile()
        'Assign System Variables
        rpt("companyname") = MyCompany.Company.Title
        rpt("companyaddress") = MyCompany.Company.Address
        rpt("companycontact") = MyCompany.Company.Contact
        rpt("companywebsite") = MyCompany.Company.Website
        rpt("companyemail") = MyCompany.Company.Email
        rpt("companytaxregnum") = MyCompany.Company.taxRegNum
        rpt("companylogo") = GetImageFromPath(MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO96X96.JPG"))
        rpt("curSymbol") = MyCompany.Company.currencySymbol
        rpt("curFormalName") = MyCompany.Company.currencyFormalName & "/" & MyCompany.Company.currencyFormalName
        rpt("curDecPortion") = MyCompany.Company.currencyDecimalPortion & "/" & MyCompany.Company.currencyDecimalPortion

        ' Replaces the workspace logo with the print setup's logo. If that file cannot be loaded,
        ' the exception is swallowed and the workspace logo stays.
        Try
            rpt("companylogo") = Image.FromFile(MyCompany.PrintSetup.LogoPath)
        Catch ex As Exception

        End Try
        'Register Data
        rpt.RegData(ds)
        'Show Report
        If WithPreview Then
            rpt.Show(frmMain)
        Else
            rpt.Print()
        End If


        dt.Dispose()
        ds.Dispose()
    End Sub
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Printing reads the voucher back from the database, so it only runs for a voucher in the
        ' Stored state.
        If (VC.Stat = RowState.Stored) Then
            PrintReport(withPreview:=True)
        End If

    End Sub
#End Region

#Region "Delete Task"
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' A voucher that was never saved has nothing to delete.
        If VC.Stat = RowState.NewRow Then Exit Sub
        If MsgBox("Are you sure to delete this voucher?", MsgBoxStyle.YesNo, "") = DialogResult.Yes Then
            Try
                VC.Delete(MyCompany.Database)
                cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
                Me.Close()
            Catch ex As gbException
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
            End Try
        End If
    End Sub
#End Region

#Region "Config Task"
    ''' <summary>
    ''' When the completed action equals RowState value 0, the receipt counter's previous key is
    ''' updated. This is the step that marks the number taken in Add as used.
    ''' </summary>
    Private Sub VC_SendToDBCompleted(ByVal PkID As Long, ByVal ActionCompleted As RowState) Handles VC.SendToDBCompleted
        If ActionCompleted = 0 Then
            'Update last used number
            MyCompany.MasterSetup.Item(MasterUIDEnum.Receipt).UpdatePrvKey(MyCompany.Database)
        End If


    End Sub

    ''' <summary>
    ''' Shows the form and numbering settings together. The form configuration is always saved on
    ''' OK.
    ''' </summary>
    Private Sub cmdConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfig.Click
        Dim origStartNum As Integer
        Dim MS As MasterSetup = MyCompany.MasterSetup.Item(MasterUIDEnum.Receipt)
        origStartNum = CInt(MS.StartNum)
        If frmFormConfig.ShowConfig({MyConfig, MS}) = Windows.Forms.DialogResult.OK Then
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
            ' A changed start number resets numbering only after confirmation: PrvKey becomes
            ' StartNum minus one, so a start of 100 gives PrvKey 99. If the user cancels, nothing
            ' is written to the database.
            If Not origStartNum = MS.StartNum Then
                If MsgBox("Starting number has been changed. This will reset counting." & vbNewLine & _
                          "Select Ok to continue and select Cancel to abort the operation.", MsgBoxStyle.OkCancel, "") = DialogResult.OK Then
                    MS.PrvKey = MS.StartNum - 1
                    MS.UpdateToDB(MyCompany.Database, True)
                End If
            Else
                MS.UpdateToDB(MyCompany.Database, False)
            End If

        End If
    End Sub
#End Region

#Region "After Save Tasks"

    Private Sub AfterSaveTask()
        ' Runs only when the voucher's previous state was value 0. MyConfig.AfterSaveTask then
        ' chooses the action: 2 breaks the link and closes, 3 asks for a new form and closes, 5
        ' clicks Print for a preview, 6 prints, asks for a new form and closes, and 4 prints and
        ' closes. Any other value does nothing.
        If VC.PriviousStat = 0 Then
            Select Case MyConfig.AfterSaveTask
                Case 2 'Break Link
                    cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
                    Me.Close()
                Case 3 ''Open New Form
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Me.Close()
                Case 5 ''Print Report
                    cmdPrint.PerformClick()
                Case 6 ''Print Report
                    PrintReport(WithPreview:=False)
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Me.Close()
                Case 4 ''Print Report
                    PrintReport(WithPreview:=False)
                    Me.Close()
            End Select


        End If
    End Sub
#End Region

#Region "Child Linker Events"
    ''' <summary>
    ''' When the parent invokes this form through the linker, focus moves to the receipt number.
    ''' </summary>
    Private Sub cLinker_Invoke() Handles cLinker.Invoke
        txtReceiptNum.Focus()
    End Sub
#End Region

#Region "KeyDown"
    Private Sub GbButton1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GbButton1.KeyDown

    End Sub
#End Region

#Region "KeyPress"
    Private Sub GbButton1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GbButton1.KeyPress

    End Sub
#End Region

    Public Sub New()
        ' This call is required by the designer.
        SuspendLayout()
        ' Loads MyConfig before the designer builds the controls, so it is ready before Add or
        ' Edit is called.
        GetFormConfig()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ResumeLayout()
    End Sub
End Class
