' Creates or edits the company record through a modal dialog whose controls are bound to one
' company object by a BindingSource. NewCompany and EditCompany are the entry points: each binds
' the controls, prepares the record, shows the form and returns its DialogResult. Picking a
' country sets the culture, and the culture handler then fills the currency symbol and date
' format. PrvCnt and PrvCult make each handler act only on a real change. Saving checks two
' required fields and writes the record, and the completion event adds a create or edit entry to
' the log.
Imports System.ComponentModel
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common
Public Class frmCompany
    ''' <summary>
    ''' Declared WithEvents so its PropertyChanged and SendToDBCompleted events reach the handlers
    ''' below.
    ''' </summary>
    Private WithEvents CMP As New company
    Private WithEvents BSCmp As New BindingSource

    ''' <summary>
    ''' Holds every specific culture for the culture list; its Name values are the strings stored in
    ''' CMP.Culture.
    ''' </summary>
    Private arrCI() As System.Globalization.CultureInfo = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.SpecificCultures)
    ''' <summary>
    ''' Last country id and culture name that the selection handlers acted on. They start as 0 and
    ''' Nothing, so the first real selection always counts as a change.
    ''' </summary>
    Private PrvCnt As Integer
    Private PrvCult As String

    ''' <summary>
    ''' Builds a log entry for the company record (MasterID 1) with the current user and time;
    ''' CMP_SendToDBCompleted supplies the action.
    ''' </summary>
    Public Function MyLog(ByVal A As gbLogItem.ActionENum) As gbLogItem
        Dim LogI As New gbLogItem
        With LogI
            .Form = Me.Name
            .MasterID = 1
            .MasterText = " Company"
            .TimeStamp = Now
            .User = MyCompany.User.id
            .Task = A
        End With
        Return LogI
    End Function

    Public Sub FlagDirty()

    End Sub
    Public Function NewCompany() As DialogResult
        ' Cancel is preset so that any close other than a successful save reports Cancel to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        BindControls()
        ' The country becomes id 1 once every field is bound, while PrvCnt is still 0, so this
        ' counts as a change and fills the currency fields and culture of that country.
        CMP.cntID = 1
        Activate()
        ShowDialog()
        Return Me.DialogResult
    End Function
    ''' <summary>
    ''' Must run only once per form instance, because adding a second binding to the same control
    ''' property throws; each entry point calls it once and the form disposes itself on closing.
    ''' </summary>
    Private Sub BindControls()
        BSCmp.DataSource = CMP
        txtCulture.DataSource = arrCI
        txtCulture.DisplayMember = "DisplayName"
        txtCulture.ValueMember = "Name"
        ' Never means the combo does not write the culture back; txtCulture_SelectedIndexChanged
        ' sets CMP.Culture itself, while changes to CMP.Culture still move the combo.
        txtCulture.DataBindings.Add("SelectedValue", BSCmp, "Culture", False, DataSourceUpdateMode.Never)
        txtCountry.DisplayMember = "title"
        txtCountry.ValueMember = "id"
        txtCountry.DataSource = MyCompany.Database.CountriesSelect()
        ' The country handler reads CMP.cntID rather than the combo's value, so it depends on this
        ' binding keeping cntID current.
        txtCountry.DataBindings.Add("SelectedValue", BSCmp, "cntID", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTitle.DataBindings.Add("Text", BSCmp, "Title", False, DataSourceUpdateMode.OnPropertyChanged)
        txtAddress.DataBindings.Add("Text", BSCmp, "Address", False, DataSourceUpdateMode.OnPropertyChanged)
        txtContact.DataBindings.Add("Text", BSCmp, "Contact", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEmail.DataBindings.Add("Text", BSCmp, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        txtWebsite.DataBindings.Add("Text", BSCmp, "Website", False, DataSourceUpdateMode.OnPropertyChanged)
        txtTax_Reg_Num.DataBindings.Add("Text", BSCmp, "taxRegNum", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCurrencySymbol.DataBindings.Add("Text", BSCmp, "currencySymbol", False, DataSourceUpdateMode.OnPropertyChanged)
        txtCurrencyFormalName.DataBindings.Add("Text", BSCmp, "currencyFormalName", False, DataSourceUpdateMode.OnPropertyChanged)
        txtcurrencyDecimalPortion.DataBindings.Add("Text", BSCmp, "currencyDecimalPortion", False, DataSourceUpdateMode.OnPropertyChanged)
        txtDateFormat.DataBindings.Add("Text", BSCmp, "DateFormat", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub
    Public Function EditCompany() As DialogResult
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        BindControls()
        MyCompany.Database.CompanySelect(CMP)
        ' Seeding both values here makes the second load below match them, so neither handler
        ' overwrites the saved fields again.
        PrvCnt = CMP.cntID
        PrvCult = CMP.Culture
        ' Loading the record set the country and culture, whose handlers replaced the saved
        ' currency names and symbol with their defaults; a second load puts them back.
        MyCompany.Database.CompanySelect(CMP)
        ' Shows the logo file that LinkLabel1_LinkClicked writes.
        picLogo.Image = GetImageFromPath(MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO96X96.JPG"))
        ShowDialog()
        Return Me.DialogResult
    End Function

    Private Sub frmCompany_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        txtTitle.Focus()
    End Sub

    Private Sub frmCompany_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A record that is still new and was not saved ends the whole application with End, not
        ' just this form.
        If CMP.STAT = RowState.NEW And Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            End
        End If
        ' The form is disposed on every close, so each call needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub frmCompany_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmCompany_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub frmCompany_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click

        ' Title is checked before the symbol, so only the first missing field is reported and
        ' focused.
        If txtTitle.Text = "" Then
            MsgBox("Company title is required!", MsgBoxStyle.OkOnly, "")
            txtTitle.Focus()
            Exit Sub
        End If
        If txtCurrencySymbol.Text = "" Then
            MsgBox("Currency symbol  is required!", MsgBoxStyle.OkOnly, "")
            txtCurrencySymbol.Focus()
            Exit Sub
        End If
        Try
            ' If the write raises gbException, the message is shown and the form stays open with
            ' its data. On success, DialogResult is set to OK before Close, which keeps
            ' FormClosing from ending the application for a new record.
            CMP.SendToDB(MyCompany.Database)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As gbException
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try

    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If DlgOpen.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Makes three thumbnails from the chosen file at fixed workspace paths; the 100x100
            ' one is also shown at once.
            picLogo.Image = GetThumbnail(manager.GetImageFromPath(DlgOpen.FileName), New Size(100, 100))
            SaveImageToPath(picLogo.Image, MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO96X96.JPG"))

            Dim IMG48x48 As Image = GetThumbnail(manager.GetImageFromPath(DlgOpen.FileName), New Size(50, 50))
            SaveImageToPath(IMG48x48, MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO48X48.JPG"))

            Dim IMG24X24 As Image = GetThumbnail(manager.GetImageFromPath(DlgOpen.FileName), New Size(24, 24))
            SaveImageToPath(IMG24X24, MyCompany.Database.GetWorkSpace("Quatatix Data\Assets\CMPLOGO24X24.JPG"))


        End If
    End Sub

    Private Sub lnkAddCnt_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAddCnt.LinkClicked
        ' The list is only refreshed when the country form reports that it saved.
        If frmCountry.AddNew <> MasterStatus.Saved Then Exit Sub
        ' The new country joins the list in place, so the chosen country and its currency stay.
        Dim List As DataTable = txtCountry.DataSource
        For Each r As DataRow In MyCompany.Database.CountriesSelect.Rows
            ' Imports only ids that are not yet in the list; for example, if the list holds ids 1
            ' to 5 and the query returns 1 to 6, only row 6 is added.
            If List.Select("id=" & r("id")).Length = 0 Then List.ImportRow(r)
        Next
    End Sub

    Private Sub CMP_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles CMP.PropertyChanged

    End Sub

    Private Sub txtCulture_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles txtCulture.SelectedIndexChanged
        If Not IsNothing(txtCulture.SelectedItem) Then
            Dim CI As System.Globalization.CultureInfo = txtCulture.SelectedItem
            ' Acts only on a real change, so a reload that keeps the same culture leaves the
            ' stored symbol and date format alone.
            If CI.Name <> PrvCult Then
                PrvCult = CI.Name
                CMP.Culture = CI.Name
                ' Adds a space after the culture's symbol; a culture whose symbol is "€" stores "€
                ' ".
                CMP.currencySymbol = CI.NumberFormat.CurrencySymbol + " "
                CMP.DateFormat = CI.DateTimeFormat.ShortDatePattern
            End If
        End If
    End Sub

    Private Sub txtCountry_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles txtCountry.SelectedIndexChanged
        If Not IsNothing(txtCountry.SelectedItem) Then
            ' Compares with PrvCnt rather than acting on every index change, since rebinding or
            ' reloading raises this event without a new country.
            If CMP.cntID <> PrvCnt Then
                PrvCnt = CMP.cntID
                ' SelectedItem is a row of the countries table, read by column name. Setting
                ' CMP.Culture here moves the culture combo through its binding, and that combo's
                ' handler then fills the symbol and date format.
                CMP.currencyFormalName = txtCountry.SelectedItem("currency")
                CMP.currencyDecimalPortion = txtCountry.SelectedItem("fractionalUnit")
                CMP.Culture = txtCountry.SelectedItem("Culture")
            End If
        End If
    End Sub

    Private Sub txtCulture_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles txtCulture.SelectedValueChanged

    End Sub

    Private Sub txtCulture_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles txtCulture.SelectionChangeCommitted

    End Sub

    Private Sub txtDateFormat_TextChanged(sender As Object, e As System.EventArgs) Handles txtDateFormat.TextChanged

    End Sub

    Private Sub txtDateFormat_Validated(sender As Object, e As System.EventArgs) Handles txtDateFormat.Validated

    End Sub

    Private Sub AddBookmark1_Load(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub CMP_SendToDBCompleted(PkID As Long, ActionCompleted As gbData.Common.Common.RowState) Handles CMP.SendToDBCompleted
        ' Logs a first save as CreateNew and a later save as Edit; other states are not logged.
        Select Case ActionCompleted
            Case RowState.NEW_CONCLUDED
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.CreateNew))
            Case RowState.COMPLETED
                MyCompany.log.Add(MyLog(gbLogItem.ActionENum.Edit))
        End Select
    End Sub
End Class
