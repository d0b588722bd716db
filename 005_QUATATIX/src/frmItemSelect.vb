''' <summary>
''' This form is used to SELECT INVOICE ITEM AND QUANTITY
''' </summary>
Public Class frmItemSelect

    ''' <summary>
    ''' The invoice line being edited. SelectItem sets it before anything else, and every handler
    ''' reads or writes it directly, so it must be assigned before BindItem runs or any event fires.
    ''' </summary>
    Public Property itm As VoucherItem

    ''' <summary>
    ''' BS wraps the single line object, so each box binds to one property of itm rather than to a
    ''' list.
    ''' </summary>
    Private BS As New BindingSource
    ''' <summary>
    ''' The result SelectItem returns. GbButton1 sets DataUpdated, txtItem_EndOfList sets EndOfList,
    ''' and Cancel keeps ClosedByUser. FormClosing reads it to choose between rolling the line back
    ''' and committing it.
    ''' </summary>
    Private isDataUpdated As gbData.Common.Common.MasterStatus = gbData.Common.Common.MasterStatus.ClosedByUser
    ''' <summary>
    ''' The item id the line held when the form opened, or the last one picked. DataRowSelected
    ''' compares against it so re-picking the same item does not overwrite the entered quantity,
    ''' discount and totals.
    ''' </summary>
    Private PrvItemID As Integer

    Dim frm As New msrfrm
    ''' <summary>
    ''' Lists itm.attachments for dgAttachments. Adding goes through the collection itself, and
    ''' deleting goes through this source.
    ''' </summary>
    Private bsAttachments As New BindingSource

    ''' <summary>
    ''' Binds every box two-way to BS with OnPropertyChanged, so each change reaches itm as soon as
    ''' it is typed. It must run after BS.DataSource is set, and only once per form, because
    ''' WinForms throws when a second binding is added for the same control property.
    ''' </summary>
    Private Sub BindItem()
        txtItem.DataBindings.Add("Value", BS, "ItemId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtUnitName.DataBindings.Add("Tag", BS, "unitid", False, DataSourceUpdateMode.OnPropertyChanged)
        txtUnitName.DataBindings.Add("Text", BS, "UnitName", False, DataSourceUpdateMode.OnPropertyChanged)
        txtPrice.DataBindings.Add("Value", BS, "price", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDisc.DataBindings.Add("Value", BS, "discRate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTaxName.DataBindings.Add("SelectedValue", BS, "taxId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTaxRate.DataBindings.Add("Value", BS, "taxRate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTaxAmount.DataBindings.Add("Value", BS, "TaxAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        txtQnt.DataBindings.Add("Value", BS, "OQnt", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTotal.DataBindings.Add("Value", BS, "lineTotal", False, DataSourceUpdateMode.OnPropertyChanged)
        txtRemark.DataBindings.Add("Text", BS, "remark", False, DataSourceUpdateMode.OnPropertyChanged)
        ' The measurement grid takes the line's MeasurementProfile as its data source, so its rows
        ' are the question list that LoadMsrFrmTemplate fills.
        dgRecords.DataBindings.Add("Datasource", BS, "MeasurementProfile", False, DataSourceUpdateMode.OnPropertyChanged)

        bsAttachments.DataSource = itm.attachments

        dgAttachments.AutoGenerateColumns = False
        dgAttachments.DataSource = bsAttachments
        txtItem.TabIndex = 0

        ' The services panel is shown for service lines only. SetupDgRecords builds the grid
        ' columns before the bound rows are displayed.
        If itm.isService = 1 Then
            pnlServices.Visible = True
            SetupDgRecords()
        Else
            pnlServices.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog for one line and returns how it was closed. It fills the tax and item
    ''' lists, binds the boxes, takes the BeginEdit snapshot, shows the form modally and then
    ''' disposes it. The line is passed by reference and edited in place.
    ''' </summary>
    Public Function SelectItem(ByRef I As VoucherItem, Cfg As InvoiceConfiguration) As gbData.Common.Common.MasterStatus
        itm = I
        BS.DataSource = itm



        ' Starting from the line's current item means reopening an existing line keeps its amounts
        ' until a different item is chosen.
        PrvItemID = itm.ItemId

        txtTaxName.DisplayMember = "Title"
        txtTaxName.ValueMember = "PkID"
        ' The tax combo lists the accounts returned for account type id 23. Its value is the
        ' account PkID, which BindItem writes to taxId.
        txtTaxName.DataSource = MyCompany.Database.AccountByTypeID({CStr(23)}, True)

        ' The customer title is shown only when the line carries customer info.
        If Not IsNothing(I.CustInfo) Then
            lblCustomer.Text = I.CustInfo("title")
        End If

        ' The column list is emptied before it is rebuilt, so the ten columns below are the only
        ' ones.
        txtItem.Columns.Clear()

        ' The numbers 0 to 9 are column positions. txtItemCellFormating formats the column at
        ' position 4.
        txtItem.Columns.Add("ItemName", "Item", True, True, 0, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("code", "Code", True, True, 1, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("price", "Price", False, False, 2, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("Pkid", "Pkid", False, False, 3, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("unitid", "unitid", False, False, 4, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("isService", "isService", False, False, 5, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("taxrate", "taxrate", False, False, 6, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("taxId", "taxId", False, False, 7, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("discRate", "discRate", False, False, 8, gbDgvComboColumn.SearchMethodEmum.StartWith)
        txtItem.Columns.Add("msrFrmId", "msrFrmId", False, False, 9, gbDgvComboColumn.SearchMethodEmum.StartWith)

        ' Here columns set as above (SearchMethodEmum.StartWith) is because if the 
        'SearchMethod where set as "gbDgvComboColumn.SearchMethodEmum.Contains"
        ' there is a drastic down fall in the performance of the VIEW
        'select expansion column's value boundness with that combo's displaymember and valuemember

        txtItem.DisplayMember = "ItemName"
        ' Pkid is the combo's value, and BindItem binds that value to the line's ItemId.
        txtItem.ValueMember = "Pkid"

        Dim SQL As String
        ' An XElement is used to hold a multi-line literal. Converting it to String gives its
        ' text, which becomes the SQL.
        Dim selDisc As New XElement(XName.Get("c", ""))
        ' Left joins keep items that have no unit or revenue account, returning NULL names for
        ' them. DataRowSelected reads UnitName, DefaultRevenueAcc and DefaultRevenueAccName from
        ' this result.
        selDisc.Add("
                               Select item.pkid, item.title as ItemName,item.code,item.price,item.unitid,item.isService,item.msrFrmId
,item.taxId,item.discRate,unit.title as UnitName,DefaultRevenueAcc,account.title as DefaultRevenueAccName


 from item
left join unit on item.unitid=unit.id
left join account on item.DefaultRevenueAcc = account.Pkid
order by item.title
                            ")
        SQL = selDisc
        txtItem.DataSource = MyCompany.Database.ExecuteSql(SQL)

        ' The invoice configuration chooses the filter column and search method, which replaces
        ' the StartWith method set on the columns above.
        txtItem.FilterColumn(Cfg.ItemFilterColumn)

        txtItem.Columns.ActiveSearchColumn.SearchMethod = Cfg.ITEMFILTERMETHOD

        ' Binding happens only after both combos have their data sources, so the bound values can
        ' find matching entries.
        BindItem()

        ' Cancel restores the line from the copy taken here.
        itm.BeginEdit()
        ' Blocks until the form closes. By then FormClosing has already committed or rolled back
        ' the line.
        ShowDialog()

        If isDataUpdated = gbData.Common.Common.MasterStatus.ClosedByUser Then

        End If

        ' A fresh form is created for each call, so it is disposed here rather than reused.
        Me.Dispose()


        Return isDataUpdated

    End Function

    ''' <summary>
    ''' Runs on every activation, keeping the clear link out of the tab order.
    ''' </summary>
    Private Sub frmItemSelect_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        lnkClearForm.TabStop = False
    End Sub

    Private Sub frmItemSelect_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' The status starts as ClosedByUser, so closing with Cancel, Escape or the window's close
        ' box discards the edits. Ok and EndOfList set another status first, so their edits are
        ' kept. The line itself is reset: Mono's BindingSource.CancelEdit writes the boxes back
        ' into it instead.
        If isDataUpdated = gbData.Common.Common.MasterStatus.ClosedByUser Then itm.CancelEdit() Else itm.EndEdit()
    End Sub

    ''' <summary>
    ''' Ok button. EndEdit pushes any pending box value into itm, and the status must be set before
    ''' Close so FormClosing keeps the edits.
    ''' </summary>
    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles GbButton1.Click
        BS.EndEdit()
        isDataUpdated = gbData.Common.Common.MasterStatus.DataUpdated
        Me.Close()

    End Sub

    Private Sub txtItem_CursorChanged(sender As Object, e As EventArgs) Handles txtItem.CursorChanged

    End Sub

    ''' <summary>
    ''' Copies the picked item's defaults into the line only when the item changes or the line has
    ''' none (PrvItemID 0). For example, with a line holding item 7, picking 7 again changes
    ''' nothing, while picking 9 copies 9's price, unit, tax and discount and zeroes the quantity
    ''' and totals.
    ''' </summary>
    Private Sub txtItem_DataRowSelected(r As DataRowView) Handles txtItem.DataRowSelected

        If PrvItemID = 0 Or PrvItemID <> r("Pkid") Then

            itm.ItemId = r("Pkid")
            PrvItemID = itm.ItemId
            itm.ItemName = r("ItemName")
            itm.UnitName = r("UnitName")
            itm.UnitId = r("UnitID")

            itm.isService = r("isService")

            itm.price = CDec(r("price"))
            itm.taxId = r("taxId")
            itm.discRate = r("discRate")

            ' An item with no revenue account gives 0 and an empty name instead of DBNull.
            itm.DefaultRevenueAcc = If(IsDBNull(r("DefaultRevenueAcc")), 0, CInt(r("DefaultRevenueAcc")))
            itm.DefaultRevenueAccName = If(IsDBNull(r("DefaultRevenueAccName")), "", CStr(r("DefaultRevenueAccName")))

            ' Amounts worked out for the previous item are cleared, so they are not carried over
            ' to the new one.
            itm.discAmunt = 0
            itm.OQnt = 0
            itm.lineTotal = 0

            ' A service item gets a rebuilt question grid and the measurement template of the
            ' newly picked item.
            If itm.isService = 1 Then


                pnlServices.Visible = True

                SetupDgRecords()
                LoadMsrFrmTemplate(itm.ItemId)
            Else
                pnlServices.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Raised by txtItem at the end of its list. The status is set first, so FormClosing commits
    ''' the line instead of rolling it back.
    ''' </summary>
    Private Sub txtItem_EndOfList() Handles txtItem.EndOfList
        isDataUpdated = gbData.Common.Common.MasterStatus.EndOfList
        Me.Close()
    End Sub

    ''' <summary>
    ''' Values in column position 4 are shown through gbColumnFormatter's "YN" format.
    ''' </summary>
    Private Sub txtItemCellFormating(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles txtItem.CellFormating

        Select Case e.ColumnIndex
            Case 4
                e.Value = String.Format(String.Format(New gbColumnFormatter, "{0:YN}", e.Value))
        End Select


    End Sub

    ''' <summary>
    ''' Cancel button. It re-asserts ClosedByUser, so FormClosing restores the BeginEdit snapshot.
    ''' </summary>
    Private Sub GbButton2_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        isDataUpdated = gbData.Common.Common.MasterStatus.ClosedByUser
        ' Nothing typed is written to the line any more (Mono validates the boxes on closing).
        BS.SuspendBinding()
        Me.Close()
    End Sub

    Private Sub txtItem_Validated(sender As Object, e As EventArgs) Handles txtItem.Validated
    End Sub

    ''' <summary>
    ''' Finishing an edit on the last row sends TAB, so focus moves on to the next control.
    ''' </summary>
    Private Sub dgRecords_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecords.CellEndEdit
        If e.RowIndex = dgRecords.Rows.Count - 1 Then
            Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Ignored while SetupDgRecords is adding columns. Otherwise, when the grid has focus, TAB
    ''' skips read-only cells such as the question. It also records whether the last row is current,
    ''' for KeyPress, and shows the row's hidden remark as help text.
    ''' </summary>
    Private Sub dgRecords_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecords.CellEnter
        If isGenratingDG Then Return

        If DirectCast(sender, DataGridView).Focused Then
            If DirectCast(sender, DataGridView).CurrentCell.ReadOnly Then
                Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End If

        If e.RowIndex = dgRecords.RowCount - 1 Then
            isLastCell = True
        Else
            isLastCell = False
        End If
        lblHelp.Text = dgRecords.CurrentRow.Cells("remark").Value
    End Sub

    Private Sub dgRecords_DragDrop(sender As Object, e As DragEventArgs) Handles dgRecords.DragDrop
    End Sub

    ''' <summary>
    ''' When the answer cell opens a gbComboBox, its choices are rebuilt from the row's
    ''' semicolon-separated defaultopts. For example, "Yes;No;Maybe" gives three entries. A row with
    ''' no defaultopts keeps whatever items the box already had.
    ''' </summary>
    Private Sub dgRecords_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgRecords.EditingControlShowing
        lblHelp.Text = dgRecords.CurrentRow.Cells("remark").Value

        If TypeOf e.Control Is gbComboBox Then
            Dim cbox As gbComboBox = DirectCast(e.Control, gbComboBox)
            If Not IsNothing(dgRecords.CurrentRow.Cells("defaultopts").Value) Then
                cbox.Items.Clear()
                Dim item As String
                item = dgRecords.CurrentRow.Cells("defaultopts").Value
                cbox.Items.AddRange(item.Split(";"))

            End If
        End If
    End Sub

    ''' <summary>
    ''' True while columns are being added, and before the first setup, so CellEnter does nothing
    ''' during that time.
    ''' </summary>
    Private isGenratingDG As Boolean = True
    ''' <summary>
    ''' Rebuilds every column each time it is called. EngMode adds the id and stat columns. remark
    ''' and defaultopts are hidden but bound, so the handlers can read them by name. The answer
    ''' column uses DropDown style, so typed text is accepted as well as listed choices.
    ''' </summary>
    Private Sub SetupDgRecords()
        isGenratingDG = True
        dgRecords.AutoGenerateColumns = False
        dgRecords.Columns.Clear()
        manager.DoubleBuffered(dgRecords, True)


        Dim col As New DataGridViewTextBoxColumn
        If EngMode Then

            col = New DataGridViewTextBoxColumn
            col.Name = "id"
            col.DataPropertyName = "id"
            dgRecords.Columns.Add(col)
            col.ReadOnly = True
            col = Nothing

            col = New DataGridViewTextBoxColumn
            col.Name = "stat"
            col.DataPropertyName = "stat"
            dgRecords.Columns.Add(col)
            col.ReadOnly = True
            col = Nothing
        End If

        col = New DataGridViewTextBoxColumn
        col.DataPropertyName = "remark"
        col.Name = "remark"
        dgRecords.Columns.Add(col)
        col.Visible = False
        col = Nothing

        col = New DataGridViewTextBoxColumn
        col.DataPropertyName = "defaultopts"
        col.Name = "defaultopts"
        dgRecords.Columns.Add(col)
        col.Visible = False
        col = Nothing

        col = New DataGridViewTextBoxColumn


        col.DataPropertyName = "question"
        col.Name = "question"
        col.ReadOnly = True
        col.HeaderText = "Question"

        col.DefaultCellStyle.BackColor = Color.BlanchedAlmond
        dgRecords.Columns.Add(col)

        Dim cbCol As New gbDataGridViewCustomComboBoxColumn


        cbCol.DataPropertyName = "answervalue"
        cbCol.Name = "answervalue"
        cbCol.HeaderText = "Answer"
        dgRecords.Columns.Add(cbCol)
        cbCol.DropDownStyle = ComboBoxStyle.DropDown

        isGenratingDG = False
    End Sub
    ''' <summary>
    ''' Fills m with the form id, item, customer and clear flag. PriviousMsrSelect completes it with
    ''' the previous visit data, and itm.LoadMsrQuesChildsByFrmID then builds the question rows from
    ''' m.
    ''' </summary>
    Private Sub LoadMsrFrmTemplate(ItemID As Integer, Optional isClear As Boolean = False)
        Dim m As PreviousMsr = Nothing
        ' msrFrmId is taken from the row currently selected in txtItem, not from itm; an item with
        ' no measurement form (NULL) has no questions.
        m.msrFrmId = If(IsDBNull(txtItem.SelectedItem("msrFrmId")), 0, txtItem.SelectedItem("msrFrmId"))
        m.ItemId = ItemID
        m.A_AccId = itm.CustId
        m.ClearForm = isClear
        MyCompany.Database.PriviousMsrSelect(m)
        If m.HasLastRecord Then
            ' The day count is CurrentDate minus LastVisitDate. A visit ten days before the
            ' current date shows "(10 days ago. )".
            lblRemark.Text = "Previous Visit was on : " & m.LastVisitDate & " (" & DateDiff(DateInterval.Day, m.LastVisitDate, MyCompany.Company.CurrentDate) & " days ago. )"
        Else
            lblRemark.Text = "No previous measurment found"
        End If
        itm.LoadMsrQuesChildsByFrmID(m)

    End Sub
    ''' <summary>
    ''' The new attachment is added only when the attachment dialog returns True.
    ''' </summary>
    Private Sub cmdAddAttach_Click(sender As Object, e As EventArgs) Handles cmdAddAttach.Click
        Dim Attach As New VoucherItemAttachment
        If frmInvoiceAttachment.SelectAttachment(Attach) Then

            itm.attachments.Add(Attach)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking opens the current attachment in the same dialog to be edited in place. The
    ''' dialog's result is not used.
    ''' </summary>
    Private Sub dgAttachments_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgAttachments.MouseDoubleClick
        Dim Attach As VoucherItemAttachment = bsAttachments.Current
        frmInvoiceAttachment.SelectAttachment(Attach)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes the current attachment from the list. One that was
    ''' already saved is first marked Deleted and kept in TrashedItems, while an unsaved one is
    ''' simply dropped.
    ''' </summary>
    Private Sub GbButton3_Click(sender As Object, e As EventArgs) Handles GbButton3.Click
        If IsNothing(bsAttachments.Current) Then Exit Sub
        If Not manager.MsgBox("Are you sure?", MsgBoxStyle.YesNo, "") = DialogResult.Yes Then Exit Sub

        Dim attach As VoucherItemAttachment = bsAttachments.Current
        If attach.Stat <> gbData.Common.Common.RowState.NewRecord Then

            attach.Stat = gbData.Common.Common.RowState.Deleted
            itm.attachments.TrashedItems.Add(attach)

        End If

        bsAttachments.Remove(attach)

    End Sub

    ''' <summary>
    ''' Same read-only skip as CellEnter, but for when the grid gains focus with a current cell.
    ''' </summary>
    Private Sub dgRecords_GotFocus(sender As Object, e As EventArgs) Handles dgRecords.GotFocus
        If DirectCast(sender, DataGridView).Focused Then

            If Not IsNothing(DirectCast(sender, DataGridView).CurrentCell) Then

                If DirectCast(sender, DataGridView).CurrentCell.ReadOnly Then
                    Windows.Forms.SendKeys.Send("{TAB}")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Set by CellEnter when the current row is the last one.
    ''' </summary>
    Private isLastCell As Boolean = False

    ''' <summary>
    ''' Enter (character 13) on the last row moves focus on with TAB.
    ''' </summary>
    Private Sub dgRecords_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgRecords.KeyPress
        If isLastCell And Asc(e.KeyChar) = 13 Then Windows.Forms.SendKeys.Send("{TAB}")

    End Sub

    Private Sub itm_ItemChanged(Id As Integer)
    End Sub

    Private Sub itm_OnPropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
    End Sub

    ''' <summary>
    ''' A positive selected account copies its rate, title and tax class into the line. Zero or less
    ''' sets rate 0 and the name "Tax Exempt" and leaves TaxClass unchanged.
    ''' </summary>
    Private Sub txtTaxName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTaxName.SelectedIndexChanged
        If txtTaxName.SelectedValue > 0 Then
            itm.taxrate = txtTaxName.SelectedItem("taxrate")
            itm.TaxName = txtTaxName.SelectedItem("title")
            itm.TaxClass = txtTaxName.SelectedItem("TaxClassName")
        Else
            itm.taxrate = 0
            itm.TaxName = "Tax Exempt"

        End If
    End Sub

    Private Sub dgRecords_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecords.CellContentClick

    End Sub

    Private Sub cmdUpdateMsrBook_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' After confirmation, reloads the current item's template with ClearForm set to True.
    ''' </summary>
    Private Sub lnkClearForm_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkClearForm.LinkClicked
        If manager.MsgBox("Are you sure to clear?", MsgBoxStyle.YesNo, "") = DialogResult.Yes Then
            LoadMsrFrmTemplate(itm.ItemId, True)
        End If
    End Sub

    Private Sub FlowLayoutPanel1_AutoSizeChanged(sender As Object, e As EventArgs) Handles FlowLayoutPanel1.AutoSizeChanged

    End Sub

    Private Sub FlowLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles FlowLayoutPanel1.Paint

    End Sub

    ''' <summary>
    ''' Re-centres the form on the primary screen's working area whenever the panel resizes. For
    ''' example, with a working area of 1920×1040 and a form of 800×600, Left becomes 560 and Top
    ''' becomes 220.
    ''' </summary>
    Private Sub FlowLayoutPanel1_Resize(sender As Object, e As EventArgs) Handles FlowLayoutPanel1.Resize

        Dim rec As Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Top = (rec.Height \ 2) - (Me.Height \ 2)
        Me.Left = (rec.Width \ 2) - (Me.Width \ 2)

    End Sub

    Private Sub frmItemSelect_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub

    Private Sub txtItem_TextChanged(sender As Object, e As EventArgs) Handles txtItem.TextChanged

    End Sub

    Private Sub txtQnt_TextChanged(sender As Object, e As EventArgs) Handles txtQnt.TextChanged

    End Sub

    Private Sub txtPrice_TextChanged(sender As Object, e As EventArgs) Handles txtPrice.TextChanged

    End Sub
End Class
