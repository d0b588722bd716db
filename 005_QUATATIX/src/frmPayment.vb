''' <summary>
''' Edits one payment voucher as an MDI child: Add or Edit must be called first, because they create
''' the Voucher, the two BindingSources over it and the linker reference that every other member
''' uses. Posting lines are added or changed through the frmAddPosting dialog and removed into the
''' voucher's trash, and after each change the grid's summary row is refilled with the debit and
''' credit totals. Saving requires at least two lines netting to zero, then writes the header, every
''' line and every trashed line inside one database transaction. After a successful save the linker
''' is told to refresh its grid, and a new voucher then runs the configured after-save task, which
''' may print or close the form.
''' </summary>
Public Class frmPayment
    Private LastAction As QUATATIX.bradeRix.Common.Common.RowState
    ''' <summary>
    ''' WithEvents so that VC_SendToDBCompleted runs when the header is written.
    ''' </summary>
    Private WithEvents VC As Voucher
    ''' <summary>
    ''' BS carries the voucher header fields. BSPostings is bound to the voucher's SundryPostings
    ''' list, so rows added or removed through it change VC.SundryPostings, and the grid shows the
    ''' same list.
    ''' </summary>
    Private BS As BindingSource
    Private BSPostings As BindingSource
    ''' <summary>
    ''' Set by Add or Edit. It is notified on save, delete and close, and its Invoke event moves
    ''' focus back to this form.
    ''' </summary>
    Private WithEvents cLinker As ChildLinker

    ''' <summary>
    ''' Key of this form's configuration file in the workspace folder.
    ''' </summary>
    Public Const UID As String = "14200"
    Public MyConfig As PaymentConfiguration
    Private WithEvents rpt As Stimulsoft.Report.StiReport

    ''' <summary>
    ''' The configuration is loaded before the designer controls are built. No voucher exists until
    ''' Add or Edit is called.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        GetFormConfig()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub



#Region "Configuration"
    Private Sub GetFormConfig()
        ' Reads the saved PaymentConfiguration for this UID from the forms workspace folder.
        MyConfig = CType(gbLocalConfiguration.LoadFromFile(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, GetType(PaymentConfiguration)), PaymentConfiguration)
        If IsNothing(MyConfig) Then
            ' A missing file gives default settings, which are saved at once so the next open
            ' finds a file.
            MyConfig = New PaymentConfiguration
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Needs BS and BSPostings to exist, so Add and Edit call it only after creating them.
    ''' </summary>
    Private Sub BindControls()
        manager.SetDateFormat(New gbDateTimePicker() {txtDate})

        ' Dates outside the active fiscal year cannot be picked.
        txtDate.MinDate = MyCompany.ActiveFY.FyStartDate
        txtDate.MaxDate = MyCompany.ActiveFY.FyEndDate



        ' OnPropertyChanged writes each edit into VC straight away, so the voucher is current when
        ' Save reads it.
        txtPaymentNum.DataBindings.Add("text", BS, "VCNumber", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDate.DataBindings.Add("Value", BS, "VCDate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtRemark.DataBindings.Add("Text", BS, "Remark", False, DataSourceUpdateMode.OnPropertyChanged)

        ' Only the four columns below are shown. Each DataPropertyName must match a VoucherPosting
        ' property.
        dgPostings.Grid.AutoGenerateColumns = False
        dgPostings.Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        Using Col0 As New DataGridViewTextBoxColumn()
            Col0.Name = "AmtType"
            Col0.DataPropertyName = "AmtType"
            Col0.HeaderText = "Dr/Cr"
            dgPostings.Grid.Columns.Add(Col0)
        End Using

        Using Col1 As New DataGridViewTextBoxColumn()
            Col1.Name = "AccName"
            Col1.DataPropertyName = "AccName"
            Col1.HeaderText = "Account"
            dgPostings.Grid.Columns.Add(Col1)
        End Using

        Using Col2 As New DataGridViewTextBoxColumn()
            Col2.Name = "dr"
            Col2.DataPropertyName = "dr"
            Col2.HeaderText = "Dr."
            Col2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgPostings.Grid.Columns.Add(Col2)
        End Using

        Using Col3 As New DataGridViewTextBoxColumn()
            Col3.Name = "cr"
            Col3.DataPropertyName = "cr"
            Col3.HeaderText = "Cr."
            Col3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Credits use the AMT format through gbColumnFormatter. Both amount columns are also
            ' formatted in dgPostings_CellFormatting.
            Col3.DefaultCellStyle.FormatProvider = New gbColumnFormatter()
            Col3.DefaultCellStyle.Format = "{0:AMT}"
            dgPostings.Grid.Columns.Add(Col3)
        End Using

        dgPostings.DataSource = BSPostings
        dgPostings.SummaaryBackColor = Color.PeachPuff
        ' One summary row spanning the four grid columns. Cells (0,2) and (0,3) hold the debit and
        ' credit totals.
        dgPostings.AddSummaryRows(1)
        dgPostings.AddSummaryColumns(4)


        dgPostings.RowHeader(0).Text = "Total"
        dgPostings.SummaryCell(0, 2).TextAlign = ContentAlignment.MiddleRight
        dgPostings.SummaryCell(0, 3).TextAlign = ContentAlignment.MiddleRight

    End Sub
    ''' <summary>
    ''' Starts a new voucher for the current user, the active fiscal year and today's company date.
    ''' It takes the next payment voucher number from the master setup.
    ''' </summary>
    Public Sub Add(ByRef C As ChildLinker)
        cLinker = C
        VC = New Voucher()
        BS = New BindingSource(VC, "")
        BSPostings = New BindingSource(VC, "SundryPostings")

        VC.UserId = MyCompany.User.id
        VC.FyID = MyCompany.Company.ActiveFyID
        VC.VcType = gbData.Common.Common.VoucherEnum.Payment
        VC.VCNumber = MyCompany.MasterSetup.GetUid(gbData.Common.Common.MasterUIDEnum.Payment_Voucher, MyCompany.Database)
        VC.VcDate = MyCompany.Company.CurrentDate()

        BindControls()

        txtDate.MinDate = MyCompany.ActiveFY.FyStartDate
        txtDate.MaxDate = MyCompany.ActiveFY.FyEndDate

        ' Shown inside frmMain as an MDI child.
        Me.MdiParent = frmMain
        Me.Show()
    End Sub
    ''' <summary>
    ''' Loads the voucher whose key is C.ContentID. Its payment postings are then loaded into
    ''' BSPostings.
    ''' </summary>
    Public Sub Edit(ByRef C As ChildLinker)
        cLinker = C
        VC = New Voucher
        BS = New BindingSource(VC, "")
        BSPostings = New BindingSource(VC, "SundryPostings")

        VC.PkID = C.ContentID
        VC.Load(MyCompany.Database)

        VoucherPostingBL.Load(VC.PkID, gbData.Common.Common.PostEnum.Payment, MyCompany.Database, BSPostings)


        ' Totals are read before binding, but they can only be written after BindControls has
        ' created the summary row.
        Dim Drtotal As Decimal = VC.SundryPostingsDebitCount
        Dim Crtotal As Decimal = VC.SundryPostingsCreditCount
        Dim Amttotal As Decimal = VC.SundryPostingsAmountCount
        BindControls()


        dgPostings.SummaryCellSetValue(0, 2, Drtotal, True)
        dgPostings.SummaryCellSetValue(0, 3, Crtotal, True)

        Me.MdiParent = frmMain
        Me.Show()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub Label6_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Closing always breaks the link with the parent before disposing the form.
    ''' </summary>
    Private Sub frmReceipt_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cLinker.NotifyLinker(gbLinker.gbTask.BreakLink, Nothing)
        Dispose()
    End Sub

    ''' <summary>
    ''' Adds a posting line. The new line is preset from the current net amount: for example, a net
    ''' of -250 gives a CR line of 250, a net of 300 gives a DR line of 300, and a net of 0 gives a
    ''' DR line with no preset amount.
    ''' </summary>
    Private Sub GbButton1_Click(sender As System.Object, e As System.EventArgs) Handles GbButton1.Click
        Dim LPOSTING As New VoucherPosting


        ' sr is 1-based; cmdSave treats the first line specially.
        LPOSTING.sr = VC.SundryPostings.Count + 1

        LPOSTING.PostType = gbData.Common.Common.PostEnum.PaymentPostings
        LPOSTING.VcDate = VC.VcDate

        Dim Dr As Decimal = VC.SundryPostingsDebitCount
        Dim Cr As Decimal = VC.SundryPostingsCreditCount
        Dim Amt As Decimal = VC.SundryPostingsAmountCount
        Select Case Amt
            Case 0
                LPOSTING.AmtType = gbData.Common.Common.AmountEnum.DR
            Case Is > 0
                LPOSTING.AmtType = gbData.Common.Common.AmountEnum.DR
                LPOSTING.TmpAmt = Amt
            Case Is < 0
                LPOSTING.AmtType = gbData.Common.Common.AmountEnum.CR
                LPOSTING.TmpAmt = -Amt
        End Select

        ' The dialog edits LPOSTING. The line joins the voucher only on ACTION_COMPLETE; cancel or
        ' error leaves the list unchanged.
        Select Case frmAddPosting.Add(LPOSTING, MyConfig)
            Case gbData.Common.Common.MasterStatus.CANCEL_ACTION
                Exit Sub
            Case gbData.Common.Common.MasterStatus.ERROR

            Case gbData.Common.Common.MasterStatus.ACTION_COMPLETE
                ' Adding through BSPostings puts the line into VC.SundryPostings and the grid
                ' together, and the totals below then include it.
                BSPostings.Add(LPOSTING)

                Dr = VC.SundryPostingsDebitCount
                Cr = VC.SundryPostingsCreditCount

                dgPostings.SummaryCellSetValue(0, 2, Dr, True)
                dgPostings.SummaryCellSetValue(0, 3, Cr, True)

        End Select
    End Sub

    ''' <summary>
    ''' Indexes 2 and 3 are the Dr and Cr columns in the order BindControls adds them. Reordering
    ''' those columns would format the wrong cells.
    ''' </summary>
    Private Sub dgPostings_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgPostings.CellFormatting
        Select Case e.ColumnIndex
            Case 2
                e.Value = String.Format(String.Format(New gbColumnFormatter(), "{0:AMT}", e.Value))
            Case 3
                e.Value = String.Format(String.Format(New gbColumnFormatter(), "{0:AMT}", e.Value))
        End Select
    End Sub

    Private Sub dgPostings_GridDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgPostings.GridDoubleClick
        SelectPosting()
    End Sub

    Private Sub dgPostings_Load(sender As System.Object, e As System.EventArgs) Handles dgPostings.Load

    End Sub

    ''' <summary>
    ''' Returns the first line's account, or 0. cmdSave only calls it once at least two lines exist.
    ''' </summary>
    Private Function GetFirstAccID() As Integer
        If Not IsNothing(VC.SundryPostings.First) Then
            Return (VC.SundryPostings.First().AccId)
        End If

        Return 0
    End Function

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        ' Despite its name, this holds the net amount of all lines, and zero means balanced.
        Dim AmtType As Decimal = VC.SundryPostingsAmountCount


        ' Empty is checked before balance, because an empty list also has a zero balance.
        ' A single line balances only at zero, so it counts as no posting too.
        If (VC.SundryPostings.Count < 2 And AmtType = 0) Then
            manager.MsgBox("No posting to voucher!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        ' A nonzero net, such as a 500 debit against a 450 credit, stops the save before any
        ' database write.
        If (AmtType <> 0) Then
            manager.MsgBox("Debits must equal credits!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        ' The transaction opens only after validation, so a rejected save writes nothing.
        MyCompany.Database.BeginTransaction()
        Try

            ' The header records the first line's account and, as its grand total, the debit
            ' total.
            VC.A_AccID = GetFirstAccID()
            VC.gtotal = VC.SundryPostingsDebitCount

            ' The header is written first because each line below copies VC.PkID into its VcId.
            VC.SendToDB(MyCompany.Database)

            ' This reads index 1; the checks above leave at least two lines.
            Dim TOPaymentAc As Integer = VC.SundryPostings(0).AccId
            Dim FROMPaymentAc As Integer = VC.SundryPostings(1).AccId

            For Each vpost As VoucherPosting In VC.SundryPostings

                ' The first line points to the second line's account, and every other line points
                ' to the first line's account. Example: lines Cash(sr 1), Rent(sr 2), Fees(sr 3) give
                ' Cash→Rent, Rent→Cash, Fees→Cash.
                If vpost Is VC.SundryPostings(0) Then
                    vpost.RefAccID = FROMPaymentAc
                Else
                    vpost.RefAccID = TOPaymentAc
                End If


                ' Each line takes the header's key, type, date and fiscal year.
                vpost.VcId = VC.PkID
                vpost.VcType = VC.VcType
                vpost.VcDate = VC.VcDate
                vpost.FyID = CType(VC.FyID, Integer)
                ' Lines are stored with PostEnum.Payment, the type Edit uses to load them back,
                ' replacing the PaymentPostings type set when the line was added.
                vpost.PostType = gbData.Common.Common.PostEnum.Payment
                vpost.SendToDB(MyCompany.Database)

            Next
            ' Lines removed with cmdRemove wait in TrashedItems and are written with DeletedRow
            ' state so they leave the database.
            For Each vp As VoucherPosting In VC.SundryPostings.TrashedItems
                vp.Stat = gbData.Common.Common.RowState.DeletedRow
                vp.SendToDB(MyCompany.Database)
            Next


            MyCompany.Database.CommitTransaction()
        Catch
            ' A failure rolls back every write of this save.
            MyCompany.Database.RollbackTransaction()
            Throw
        End Try
        ' Reached only after a commit, because a failure is rethrown above.
        cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
        AfterSaveTask()
    End Sub

    Private Sub GbTextBox1_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Edits the current line in place through the same dialog. The totals are refreshed only on
    ''' ACTION_COMPLETE.
    ''' </summary>
    Private Sub SelectPosting()
        If Not IsNothing(BSPostings.Current) Then
            Dim LPOSTING As VoucherPosting = CType(BSPostings.Current, VoucherPosting)

            Select Case frmAddPosting.Add(LPOSTING, MyConfig)
                Case gbData.Common.Common.MasterStatus.ACTION_COMPLETE
                    Dim Dr As Decimal = VC.SundryPostingsDebitCount
                    Dim Cr As Decimal = VC.SundryPostingsCreditCount
                    dgPostings.SummaryCellSetValue(0, 2, Dr, True)
                    dgPostings.SummaryCellSetValue(0, 3, Cr, True)
            End Select
        End If

    End Sub
    Private Sub dgPostings_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgPostings.MouseDoubleClick

    End Sub

    Private Sub cmdRemove_Click(sender As System.Object, e As System.EventArgs) Handles cmdRemove.Click
        If Not IsNothing(BSPostings.Current) Then
            Dim LPOSTING As VoucherPosting = CType(BSPostings.Current, VoucherPosting)

            ' The line goes to the trash before leaving the binding list, so the next save can
            ' delete it from the database.
            VC.SundryPostings.MoveToTrash(LPOSTING)
            BSPostings.RemoveCurrent()

            Dim Dr As Decimal = VC.SundryPostingsDebitCount
            Dim Cr As Decimal = VC.SundryPostingsCreditCount
            dgPostings.SummaryCellSetValue(0, 2, Dr, True)
            dgPostings.SummaryCellSetValue(0, 3, Cr, True)
        End If
    End Sub
    ''' <summary>
    ''' Only a voucher in NormalRow state prints. Header and postings are read from the database by
    ''' PkID, so changes not yet saved do not appear on the report.
    ''' </summary>
    Private Sub PrintReport(ByVal WithPreview As Boolean)
        If (VC.Stat <> gbData.Common.Common.RowState.NormalRow) Then Exit Sub

        rpt = New Stimulsoft.Report.StiReport
        MyCompany.PrintSetup = MyCompany.Database.PrintSetupSelect()
        rpt.GlobalizationManager.Culture = Threading.Thread.CurrentThread.CurrentCulture

        Dim ds As New DataSet
        Dim dt As New DataTable

        ds.Tables.Add(MyCompany.Database.Voucher_SelectHederByID(VC.PkID))
        ' The names dsVoucher and dsPostings are the data sources the report reads.
        ds.Tables(0).TableName = "dsVoucher"

        ds.Tables.Add(MyCompany.Database.VoucherPostingSelVcIdID_n_PostType(VC.PkID, gbData.Common.Common.PostEnum.Payment))
        ds.Tables(1).TableName = "dsPostings"

        ' The report file path comes from the form configuration. The report is compiled before
        ' its variables are set.
        rpt.Load(MyConfig.ReportPath)
        rpt.Compile()

        rpt("companyname") = MyCompany.Company.Title
        rpt("companyaddress") = MyCompany.Company.Address
        rpt("companycontact") = MyCompany.Company.Contact
        rpt("companywebsite") = MyCompany.Company.Website
        rpt("companyemail") = MyCompany.Company.Email
        rpt("companytaxregnum") = MyCompany.Company.taxRegNum

        ' The workspace logo is used unless the print setup's logo file loads below; a failure
        ' there is ignored and keeps this logo.
        rpt("companylogo") = manager.GetImageFromPath(MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO96X96.JPG"))

        rpt("curSymbol") = MyCompany.Company.currencySymbol
        rpt("curFormalName") = MyCompany.Company.currencyFormalName & "/" & MyCompany.Company.currencyFormalName
        rpt("curDecPortion") = MyCompany.Company.currencyDecimalPortion & "/" & MyCompany.Company.currencyDecimalPortion

        Try
            rpt("companylogo") = System.Drawing.Image.FromFile(MyCompany.PrintSetup.LogoPath)
        Catch ex As Exception

        End Try

        rpt.RegData(ds)

        ' Preview opens with frmMain as owner; otherwise the report goes straight to the printer.
        If WithPreview = True Then
            rpt.Show(frmMain)
        Else
            rpt.Print()
        End If

        dt.Dispose()
        ds.Dispose()

    End Sub
    Private Sub cmdPrint_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrint.Click
        PrintReport(True)

    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        ' A voucher that was never saved has nothing to delete.
        If VC.Stat = gbData.Common.Common.RowState.NewRow Then Exit Sub

        If manager.MsgBox("Are you sure to delete this voucher?", MsgBoxStyle.YesNo, "") = DialogResult.Yes Then
            ' A gbException from the delete is shown and the form stays open. On success the
            ' parent is refreshed before the form closes.
            Try
                VC.Delete(MyCompany.Database)
                cLinker.NotifyLinker(gbLinker.gbTask.UpdateParentDG, Nothing)
                Close()
            Catch ex As gbException
                manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")

            End Try
        End If
    End Sub
    ''' <summary>
    ''' One dialog edits both this form's settings and the payment voucher number setup. The
    ''' starting number is read first so a change to it can be detected.
    ''' </summary>
    Private Sub cmdConfig_Click(sender As System.Object, e As System.EventArgs) Handles cmdConfig.Click
        Dim NumSetup As MasterSetup = MyCompany.MasterSetup.Item(gbData.Common.Common.MasterUIDEnum.Payment_Voucher)
        Dim OldStartNum As Integer = NumSetup.StartNum


        If frmFormConfig.ShowConfig(New Object() {MyConfig, NumSetup}) = System.Windows.Forms.DialogResult.OK Then
            ' On OK the form settings are saved to the workspace file before the numbering is
            ' handled.
            gbLocalConfiguration.Save(MyCompany.Database.GetWorkSpace("Quatatix Data\Workspace\Forms"), UID, MyConfig)

            If OldStartNum <> NumSetup.StartNum Then
                If manager.MsgBox("Starting number has been changed. This will reset counting." & vbCrLf & "Select Ok to continue and select Cancel to abort the operation.", MsgBoxStyle.OkCancel, "") = System.Windows.Forms.DialogResult.OK Then
                    ' PrvKey is set one below the new start: a start of 100 gives 99. The update
                    ' passes True only in this branch.
                    NumSetup.PrvKey = NumSetup.StartNum - 1
                    NumSetup.UpdateToDB(MyCompany.Database, True)
                End If
            Else
                ' With an unchanged start number the setup is written with False.
                NumSetup.UpdateToDB(MyCompany.Database, False)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Only the first save of a new voucher advances the payment voucher counter; saving an edit
    ''' leaves it alone.
    ''' </summary>
    Private Sub VC_SendToDBCompleted(ByVal PkID As Long, ByVal ActionCompleted As gbData.Common.Common.RowState) Handles VC.SendToDBCompleted
        If ActionCompleted = gbData.Common.Common.RowState.NewRow Then

            MyCompany.MasterSetup.Item(gbData.Common.Common.MasterUIDEnum.Payment_Voucher).UpdatePrvKey(MyCompany.Database)

        End If
    End Sub

    Private Sub AfterSaveTask()
        ' The configured task runs only when the voucher was new before this save, so saving an
        ' edit keeps the form open.
        If VC.PriviousStat = gbData.Common.Common.RowState.NewRow Then
            Select Case MyConfig.AfterSaveTask
                Case gbLocalConfiguration.AfterSaveTaskEnum.DoNothing

                Case gbLocalConfiguration.AfterSaveTaskEnum.NewForm
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Close()
                Case gbLocalConfiguration.AfterSaveTaskEnum.CloseForm
                    Close()
                Case gbLocalConfiguration.AfterSaveTaskEnum.DoNothing

                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintPreview
                    cmdPrint.PerformClick()
                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintThenCloseForm
                    ' The print-then options print without a preview before closing or before
                    ' asking the linker for a new form.
                    PrintReport(False)
                    Close()

                Case gbLocalConfiguration.AfterSaveTaskEnum.PrintThenNew
                    PrintReport(False)
                    cLinker.NotifyLinker(gbLinker.gbTask.OpenNewForm, Nothing)
                    Close()


            End Select
        End If

    End Sub

    ''' <summary>
    ''' When the linker invokes this form, focus moves to the voucher number box.
    ''' </summary>
    Private Sub cLinker_Invoke() Handles cLinker.Invoke
        txtPaymentNum.Focus()
    End Sub


End Class
