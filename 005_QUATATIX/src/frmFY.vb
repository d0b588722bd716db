' Adds or edits a financial year in a modal dialog. Add and Edit wire the controls to a
' FinancialYear through a BindingSource and prepare the record. They then wait in ShowDialog and
' return whether Save stored anything. The mode in A and the isFirst flag decide both how Save
' writes the record and whether the form may close.
Imports QUATATIX.bradeRix.Common.Common

Public Class frmFY
    Dim F As New FinancialYear
    ''' <summary>
    ''' Set only after a successful save, and returned by Add and Edit once the dialog closes.
    ''' </summary>
    Dim isDataUpdated As Boolean
    Dim BS As New BindingSource
    Dim isFirst As Boolean
    Dim A As Common.Action
    ''' <summary>
    ''' Call once per form instance, because a second call would bind the same control properties
    ''' again.
    ''' </summary>
    Private Sub Bind()
        BS.DataSource = F
        txtStatus.DisplayMember = "Value"
        txtStatus.ValueMember = "Key"
        txtStatus.DataSource = EnumHelper.ToList(GetType(LockEnum), False)


        txtStartDate.DataBindings.Add("Value", BS, "FyStartDate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtEndDate.DataBindings.Add("Value", BS, "FyEndDate", False, DataSourceUpdateMode.OnPropertyChanged)
        txtStatus.DataBindings.Add("SelectedValue", BS, "Status", False, DataSourceUpdateMode.OnPropertyChanged)
        txtBookName.DataBindings.Add("Text", BS, "BookName", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub
    Public Function Edit(id As Integer) As Boolean
        A = Common.Action.Edit
        Bind()
        F.id = id
        F.Load(MyCompany.Database)
        txtEndDate.Enabled = False
        ShowDialog()
        Return isDataUpdated
    End Function
    Dim LastFyEndDate As Date
    Public Function Add(Optional isNewCmp As Boolean = True) As Boolean
        ' Read first so that a later year can begin the day after the most recent stored year
        ' ends.
        LastFyEndDate = MyCompany.Database.FyLastFyEndDate
        Bind()
        Dim F_StartMonth = MyCompany.Database.Fy_StartMonth(MyCompany.Company.cntID) 'Get FY start month of current selected country
        isFirst = isNewCmp
        If isFirst Then
            ' A first year for a new company opens on day 1 of its country's start month in the
            ' current calendar year.
            F.FyStartDate = New Date(Now.Year, F_StartMonth, 1)
        Else
            F.FyStartDate = DateAdd(DateInterval.Day, 1, LastFyEndDate)
            ' Nor can it start earlier, which would put the last year's end in both years.
            txtStartDate.MinDate = F.FyStartDate
        End If


        ShowDialog()
        Return isDataUpdated
    End Function
    Private Sub frmFY_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim msg As String = <c>
                            You've not created financial year!
                            Select 'Retry' to create financial year.
                            Select 'Cancel' to close application now.
                            </c>.Value
        ' Closing an unsaved first year offers two choices: Retry cancels the close, and Cancel
        ' ends the whole application.
        If isFirst And A = Common.Action.Add Then
            Dim r = manager.MsgBox(msg, MsgBoxStyle.RetryCancel, "Warnning")
            If r = Windows.Forms.DialogResult.Retry Then e.Cancel = True Else : End
        Else : Me.Dispose()
        End If
    End Sub
    Private Sub frmFY_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    End Sub
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Validate throws gbException for a bad period, so nothing is written.
            F.Validate()
            Select Case A
                Case Common.Action.Add
                    MyCompany.Database.FyInsert(F)
                    ' The new year becomes the active one, and the working date moves to its
                    ' start, both in memory and in the database.
                    MyCompany.Company.ActiveFyID = F.id
                    MyCompany.Company.CurrentDate = F.FyStartDate
                    MyCompany.Database.ActiveFyIdAndCurrentDateUpdate(F.id, F.FyStartDate)
                    If isFirst Then MyCompany.Database.FirstFYSetStartDate(F) : isFirst = False
                    ' Switching to Edit before Close stops FormClosing from showing the
                    ' unsaved-year prompt.
                    A = Common.Action.Edit
                    isDataUpdated = True
                    Me.Close()
                Case Common.Action.Edit
                    MyCompany.Database.FyUpdateByID(F)
                    isDataUpdated = True
                    Me.Close()
            End Select
        Catch ex As gbException
            manager.MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' The error code decides which date field gets focus for correction.
            Select Case ex.HResult
                Case gbError.FyPeriodShortYears
                    txtStartDate.Focus()
                Case gbError.FyPeriodLessThenOneYear
                    txtStartDate.Focus()
                Case gbError.FyPeriodMoreThan14Months
                    txtEndDate.Focus()
            End Select
        Finally

        End Try
    End Sub
End Class
