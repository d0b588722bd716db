' Edits one journal voucher. The header fields (number, date, remark) are bound through BS, and
' the sundry posting lines through BSPostings to a grid with a totals row. Add or Edit must be
' called first: each builds the Voucher and both binding sources before BindControls wires the
' controls to them. Lines are added, edited and removed through frmAddPosting and the postings
' trash list, and the debit and credit totals are rewritten after each change. Saving checks the
' balance, then writes the header, the lines and the deletions in one database transaction before
' notifying the ChildLinker and running the configured after-save action.
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common
Imports Stimulsoft.Report

Public Class frmJournal
    ''' <summary>
    ''' Key under which this form's JournalConfiguration is stored in the forms workspace;
    ''' GetFormConfig and cmdConfig_Click both use it.
    ''' </summary>
    Public Const UID As String = "15200"
    Dim WithEvents VC As Voucher
    ''' <summary>
    ''' BS is bound to the whole Voucher for the header fields, while BSPostings is bound to its
    ''' SundryPostings member, so adding or removing through BSPostings changes VC.SundryPostings.
    ''' </summary>
    Private BS As BindingSource, BSPostings As BindingSource
    ''' <summary>
    ''' Connects this form to whatever opened it: NotifyLinker calls ask it to refresh its grid,
    ''' break the link or open a new form, and its Invoke event moves focus to the number box.
    ''' </summary>
    Private WithEvents cLinker As ChildLinker
    Public MyConfig As JournalConfiguration
    Private WithEvents rpt As StiReport
    ''' <summary>
    ''' When no saved configuration exists, a default one is created and saved at once, so later
    ''' opens find a file. Runs from New, before InitializeComponent, so MyConfig is set before any
    ''' handler can read it.
    ''' </summary>
    Private Sub GetFormConfig()
        MyConfig = gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(JournalConfiguration))
        If IsNothing(MyConfig) Then
            MyConfig = New JournalConfiguration
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
        End If

    End Sub
    Private Sub BindControls()
        ' The date picker is limited to the active financial year, so a voucher cannot be dated
        ' outside it. All bindings use OnPropertyChanged, which updates the Voucher on each change
        ' rather than when the control loses focus.
        SetDateFormat(New gbDateTimePicker() {txtDate})
        txtDate.MinDate = MyCompany.ActiveFY.FyStartDate
        txtDate.MaxDate = MyCompany.ActiveFY.FyEndDate

        txtReceiptNum.DataBindings.Add("text", BS, "VCNumber", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDate.DataBindings.Add("Value", BS, "VCDate", True, DataSourceUpdateMode.OnPropertyChanged)
        txtRemark.DataBindings.Add("Text", BS, "Remark", False, DataSourceUpdateMode.OnPropertyChanged)
        ' Columns are added in the fixed order Dr/Cr, Account, Dr., Cr. (indexes 0 to 3).
        ' CellFormatting and every summary cell call rely on indexes 2 and 3 being the debit and
        ' credit columns, so reordering them breaks the totals and formatting.
        With dgPostings
            .Grid.AutoGenerateColumns = False
            .Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            Using colr As New DataGridViewTextBoxColumn
                colr.Name = "AmtType"
                colr.DataPropertyName = "AmtType"
                colr.HeaderText = "Dr/Cr"

                .Grid.Columns.Add(colr)
            End Using
            Using colAccName As New DataGridViewTextBoxColumn
                colAccName.Name = "AccName"
                colAccName.DataPropertyName = "AccName"
                colAccName.HeaderText = "Account"

                .Grid.Columns.Add(colAccName)
            End Using

            Using colDR As New DataGridViewTextBoxColumn
                colDR.Name = "dr"
                colDR.DataPropertyName = "dr"
                colDR.HeaderText = "Dr."
                colDR.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Grid.Columns.Add(colDR)
            End Using
            Using colcr As New DataGridViewTextBoxColumn
                colcr.Name = "cr"
                colcr.DataPropertyName = "cr"
                colcr.HeaderText = "Cr."
                colcr.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                colcr.DefaultCellStyle.FormatProvider = New gbColumnFormatter
                colcr.DefaultCellStyle.Format = "{0:AMT}"

                .Grid.Columns.Add(colcr)
            End Using
            .DataSource = BSPostings
            ' One summary row across four summary columns matching the grid; cells (0,2) and (0,3)
            ' hold the debit and credit totals written elsewhere in this form.
            .AddSummaryRows(1)
            .AddSummaryColumns(4)

            'SetAcct Sum cell
            .RowHeader(0).Text = "Total"

            .SummaryCell(0, 2).TextAlign = ContentAlignment.MiddleRight
            .SummaryCell(0, 3).TextAlign = ContentAlignment.MiddleRight
        End With
    End Sub
    ''' <summary>
    ''' Starts a new voucher for the current user and active financial year, takes the next journal
    ''' number from the master setup and uses the company's current date.
    ''' </summary>
    Public Sub Add(ByRef c As ChildLinker)
        cLinker = c
        VC = New Voucher
        BS = New BindingSource(VC, "")
        BSPostings = New BindingSource(VC, "SundryPostings")

        VC.UserId = MyCompany.User.id
        VC.FyID = MyCompany.Company.ActiveFyID

        VC.VcType = VoucherEnum.Journal
        VC.VCNumber = MyCompany.MasterSetup.GetUid(MasterUIDEnum.Journal, MyCompany.Database)
        VC.VcDate = MyCompany.Company.CurrentDate

        BindControls()
        Me.MdiParent = frmMain
        Me.Show()
    End Sub

    ''' <summary>
    ''' Loads the stored voucher named by the linker's ContentID, then fills BSPostings with its
    ''' sundry postings. The totals are computed before BindControls but written afterwards, because
    ''' the summary cells exist only once BindControls has added the summary row.
    ''' </summary>
    Public Sub Edit(ByRef c As ChildLinker)
        cLinker = c
        cLinker.Form = Me

        VC = New Voucher
        BS = New BindingSource(VC, "")
        BSPostings = New BindingSource(VC, "SundryPostings")

        VC.PkID = cLinker.ContentID
        VC.Load(MyCompany.Database)

        VoucherPostingBL.Load(VC.PkID, PostEnum.VcSP, MyCompany.Database, BSPostings)

        Dim SBDebitCount As Decimal = VC.SundryPostingsDebitCount
        Dim SBCreditcount As Decimal = VC.SundryPostingsCreditCount
        Dim gAmt As Decimal = VC.SundryPostingsAmountCount


        BindControls()

        dgPostings.SummaryCellSetValue(0, 2, SBDebitCount, True)
        dgPostings.SummaryCellSetValue(0, 3, SBCreditcount, True)
        Me.MdiParent = frmMain
        Me.Show()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Every close, from any button or after-save action, tells the linker to break its link before
    ''' the form is disposed.
    ''' </summary>
    Private Sub frmReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
        Me.Dispose()
    End Sub

    Private Sub frmReceipt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

    End Sub

    Private Sub frmReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Builds a new line with the next serial number and the voucher's date, prefilled from
    ''' VC.SundryPostingsAmountCount: a value of 150 gives a debit of 150, -150 gives a credit of
    ''' 150, and 0 gives a credit with no amount.
    ''' </summary>
    Private Sub GbButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GbButton1.Click
        Dim Posting As New VoucherPosting
        Posting.sr = VC.SundryPostings.Count + 1
        Posting.PostType = PostEnum.VcSP
        Posting.VcDate = VC.VcDate

        Dim SBDebitCount As Decimal = VC.SundryPostingsDebitCount
        Dim SBCreditcount As Decimal = VC.SundryPostingsCreditCount
        Dim gAmt As Decimal = VC.SundryPostingsAmountCount
        Select Case gAmt
            Case 0
                Posting.AmtType = AmountEnum.CR
            Case Is > 0
                Posting.AmtType = AmountEnum.DR
                Posting.TmpAmt = gAmt
            Case Is < 0
                Posting.AmtType = AmountEnum.CR
                Posting.TmpAmt = -gAmt
        End Select
        ' Only an Edited result adds the line to the grid and refreshes the totals; Saved and
        ' Canceled leave the voucher unchanged, so the prefilled posting is dropped.
        Select Case frmAddPosting.Add(Posting, MyConfig)
            Case MasterStatus.Saved

            Case MasterStatus.Edited
                BSPostings.Add(Posting)

                SBDebitCount = VC.SundryPostingsDebitCount
                SBCreditcount = VC.SundryPostingsCreditCount
                dgPostings.SummaryCellSetValue(0, 2, SBDebitCount, True)
                dgPostings.SummaryCellSetValue(0, 3, SBCreditcount, True)

            Case MasterStatus.Canceled

        End Select

    End Sub

    ''' <summary>
    ''' Columns 2 and 3 are the Dr. and Cr. amounts; both are shown through the AMT format of
    ''' gbColumnFormatter.
    ''' </summary>
    Private Sub dgPostings_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgPostings.CellFormatting
        Select Case e.ColumnIndex
            Case 2
                e.Value = String.Format(String.Format(New gbColumnFormatter, "{0:AMT}", e.Value))
            Case 3
                e.Value = String.Format(String.Format(New gbColumnFormatter, "{0:AMT}", e.Value))
        End Select
    End Sub

    Private Sub dgPostings_GridDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles dgPostings.GridDoubleClick
        SelectPosting()
    End Sub

    Private Sub dgPostings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgPostings.Load

    End Sub

    ''' <summary>
    ''' Returns the AccId of the first posting, or 0 when First gives Nothing; cmdSave_Click stores
    ''' it as the voucher's A_AccID.
    ''' </summary>
    Private Function GetFirstAccID() As Integer
        If IsNothing(VC.SundryPostings.First) = False Then
            Return VC.SundryPostings.First.AccId
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Header first, then lines, then deletions: the header is sent first so VC.PkID is known
    ''' before each line is stamped with it.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim gAmt As Decimal
        gAmt = VC.SundryPostingsAmountCount

        ' A single line balances only at zero, so it counts as no posting too.
        If VC.SundryPostings.Count < 2 And gAmt = 0 Then
            MsgBox("No posting to voucher!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        If gAmt <> 0 Then
            MsgBox("Debits must equal credits!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        ' The voucher records the first line's account and uses the debit total as its grand
        ' total.
        VC.A_AccID = GetFirstAccID()
        VC.gtotal = VC.SundryPostingsDebitCount
        MyCompany.Database.BeginTransaction()
        Try
            VC.SendToDB(MyCompany.Database)
            Dim EdrAccID, ErAccID As Integer
            ' Each line's RefAccID names a counterpart. The first line points to the second line's account,
            ' and every other line points to the first line's.
            EdrAccID = VC.SundryPostings(0).AccId
            ' Index 1 is always present here: a single line is rejected either by the empty check
            ' (sum zero) or by the balance check (sum nonzero). For lines A, B and C, A gets B's
            ' account and B and C get A's.
            ErAccID = VC.SundryPostings(1).AccId

            Dim sp As VoucherPosting
            For Each sp In VC.SundryPostings
                If sp Is VC.SundryPostings(0) Then
                    sp.RefAccID = ErAccID
                Else
                    sp.RefAccID = EdrAccID
                End If

                ' Each line takes the header's id, type, date and financial year, so lines added
                ' before the date was changed still match the header.
                sp.VcId = VC.PkID
                sp.VcType = VC.VcType
                sp.VcDate = VC.VcDate
                sp.FyID = VC.FyID
                sp.PostType = PostEnum.VcSP
                sp.SendToDB(MyCompany.Database)
            Next

            Dim trashedSP As VoucherPosting
            ' Lines removed in the form are written as deleted inside the same transaction, so a
            ' failure restores them along with everything else.
            For Each trashedSP In VC.SundryPostings.TrashedItems
                trashedSP.Stat = RowState.Deleted
                trashedSP.SendToDB(MyCompany.Database)
            Next
            MyCompany.Database.CommitTransaction()
        Catch
            ' A failure rolls back every write of this save.
            MyCompany.Database.RollbackTransaction()
            Throw
        End Try
        ' Reached only after a commit; when the save throws, the parent is not refreshed and no
        ' after-save action runs.
        cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
        AfterSaveTask()
    End Sub

    Private Sub GbTextBox1_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Passes the bound posting itself to frmAddPosting rather than a copy, so the grid shows what
    ''' the dialog leaves in it. Only an Edited result recomputes the totals.
    ''' </summary>
    Private Sub SelectPosting()
        If IsNothing(BSPostings.Current) = False Then
            Dim SBCreditcount As Decimal, SBDebitCount As Decimal
            Dim TmpPosting As VoucherPosting
            TmpPosting = BSPostings.Current
            Select Case frmAddPosting.Add(TmpPosting, MyConfig)
                Case MasterStatus.Saved

                Case MasterStatus.Edited

                    SBDebitCount = VC.SundryPostingsDebitCount
                    SBCreditcount = VC.SundryPostingsCreditCount


                    dgPostings.SummaryCellSetValue(0, 2, SBDebitCount, True)
                    dgPostings.SummaryCellSetValue(0, 3, SBCreditcount, True)


            End Select

        End If

    End Sub
    Private Sub dgPostings_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles dgPostings.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' The posting is read and trashed before RemoveCurrent, because removal changes Current and a
    ''' trashed item is what cmdSave_Click deletes from the database.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If IsNothing(BSPostings.Current) = False Then

            Dim Posting As VoucherPosting
            Posting = BSPostings.Current
            VC.SundryPostings.MoveToTrash(Posting)

            BSPostings.RemoveCurrent()
            Dim SBDebitCount As Decimal = VC.SundryPostingsDebitCount
            Dim SBCreditcount As Decimal = VC.SundryPostingsCreditCount

            dgPostings.SummaryCellSetValue(0, 2, SBDebitCount, True)
            dgPostings.SummaryCellSetValue(0, 3, SBCreditcount, True)
        End If

    End Sub
    ''' <summary>
    ''' The data comes from the database by VC.PkID, so the report shows the stored voucher, not
    ''' unsaved edits. The two tables are renamed to dsVoucher and dsPostings before RegData, and
    ''' the template at MyConfig.ReportPath is compiled before its variables are set.
    ''' </summary>
    Private Sub PrintReport(WithPreview As Boolean)
        rpt = New StiReport
        MyCompany.PrintSetup = MyCompany.Database.PrintSetupSelect
        rpt.GlobalizationManager.Culture = Threading.Thread.CurrentThread.CurrentCulture


        Dim ds As DataSet = New DataSet
        Dim dt As New DataTable

        ds.Tables.Add(MyCompany.Database.Voucher_SelectHederByID(VC.PkID))
        ds.Tables(0).TableName = "dsVoucher"

        ds.Tables.Add(MyCompany.Database.VoucherPostingSelVcIdID_n_PostType(VC.PkID, PostEnum.VcSP))
        ds.Tables(1).TableName = "dsPostings"


        rpt.Load(MyConfig.ReportPath)
        rpt.Compile()
        rpt("companyname") = MyCompany.Company.Title
        rpt("companyaddress") = MyCompany.Company.Address
        rpt("companycontact") = MyCompany.Company.Contact
        rpt("companywebsite") = MyCompany.Company.Website
        rpt("companyemail") = MyCompany.Company.Email
        rpt("companytaxregnum") = MyCompany.Company.taxRegNum
        ' The workspace logo is the default; the print-setup logo below replaces it when that file
        ' loads, and any failure there is ignored, leaving the default.
        rpt("companylogo") = GetImageFromPath(MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO96X96.JPG"))

        rpt("curSymbol") = MyCompany.Company.currencySymbol
        rpt("curFormalName") = MyCompany.Company.currencyFormalName & "/" & MyCompany.Company.currencyFormalName
        rpt("curDecPortion") = MyCompany.Company.currencyDecimalPortion & "/" & MyCompany.Company.currencyDecimalPortion
        Try
            rpt("companylogo") = Image.FromFile(MyCompany.PrintSetup.LogoPath)
        Catch ex As Exception

        End Try
        rpt.RegData(ds)
        If WithPreview Then
            rpt.Show(frmMain)
        Else
            rpt.Print()

        End If
        dt.Dispose()
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Printing needs a stored voucher, so a voucher with any other state does nothing here.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If VC.Stat = RowState.Saved Then
            PrintReport(True)
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' A voucher still in the Decleared state has nothing in the database to delete.
        If VC.Stat = RowState.Decleared Then Exit Sub

        If MsgBox("Are you sure to delete this voucher?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.Yes Then
            ' Only gbException is caught and shown; any other exception leaves the form open and
            ' propagates.
            Try

                VC.Delete(MyCompany.Database)
                cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)

                Me.Close()
                Exit Sub
            Catch ex As gbException
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub VC_SendToDBCompleted(ByVal PkID As Long, ByVal ActionCompleted As gbData.Common.Common.RowState) Handles VC.SendToDBCompleted
        ' Only the first save of a new voucher reports Decleared, so UpdatePrvKey on the journal
        ' numbering runs for new vouchers and not for edits.
        If ActionCompleted = gbData.Common.Common.RowState.Decleared Then
            MyCompany.MasterSetup.Item(MasterUIDEnum.Journal).UpdatePrvKey(MyCompany.Database)
        End If
    End Sub
    Private Sub cmdConfig_Click(sender As System.Object, e As System.EventArgs) Handles cmdConfig.Click
        Dim ms As MasterSetup = MyCompany.MasterSetup.Item(MasterUIDEnum.Journal)
        ' The start number is captured before the dialog so a change made in it can be detected.
        ' If 100 is set and confirmed, PrvKey becomes 99 and is saved with the flag True; an
        ' unchanged start number is saved with False.
        Dim EditableStartNum As Integer = ms.StartNum
        If frmFormConfig.ShowConfig(MyConfig, ms) = Windows.Forms.DialogResult.OK Then
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)
            If EditableStartNum <> ms.StartNum Then
                If MsgBox("Starting number has been changed. This will reset counting." & vbNewLine & "Select Ok to continue and select Cancel to abort the operation.", MsgBoxStyle.OkCancel, "") = Windows.Forms.DialogResult.OK Then
                    ms.PrvKey = ms.StartNum - 1
                    ms.UpdateToDB(MyCompany.Database, True)
                End If
            Else
                ms.UpdateToDB(MyCompany.Database, False)
            End If

        End If
    End Sub

    Public Sub New()
        Me.SuspendLayout()
        ' Configuration is loaded before InitializeComponent so MyConfig exists before any control
        ' event can fire.
        GetFormConfig()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ResumeLayout()
    End Sub
    Private Sub AfterSaveTask()
        ' Runs the configured action only when the voucher was new before this save; saving an
        ' edited voucher leaves the form open. PrintPreview goes through cmdPrint, which prints
        ' only a voucher in the Saved state.
        If VC.PriviousStat = RowState.Decleared Then
            Select Case MyConfig.AfterSaveTask
                Case gbLocalConfiguration.AfterSaveTaskEnum.CloseForm
                    cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
                    Me.Close()
                Case gbLocalConfiguration.AfterSaveTaskEnum.NewForm
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Me.Close()
                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintPreview 'Print
                    cmdPrint.PerformClick()
                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintThenNew 'Print and Recall
                    PrintReport(False)
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Me.Close()
                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintThenCloseForm 'Print and Close
                    PrintReport(False)
                    Me.Close()
                Case gbLocalConfiguration.AfterSaveTaskEnum.DoNothing 'Just Save
            End Select
        End If
    End Sub

    Private Sub cLinker_Invoke() Handles cLinker.Invoke
        ' Answers the linker's Invoke by putting focus on the voucher number box.
        txtReceiptNum.Focus()
    End Sub
End Class
