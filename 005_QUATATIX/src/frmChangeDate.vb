''' <summary>
''' Lets the user choose a new current company date inside the active financial year and saves it.
''' ChangeDate formats the picker, sets its value and bounds, shows the form modally and returns
''' whether Save was clicked. cmdSave_Click stores the date on the company object and in the
''' database, then closes the form, which FormClosing disposes.
''' </summary>
Public Class frmChangeDate
    ''' <summary>
    ''' Stays False unless Save is clicked, so closing the form any other way reports no change.
    ''' </summary>
    Private isDataUpdated As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function ChangeDate() As Boolean

        manager.SetDateFormat(New gbDateTimePicker() {txtCurrentDate})

        txtCurrentDate.Value = MyCompany.Company.CurrentDate
        txtCurrentDate.MinDate = MyCompany.ActiveFY.FyStartDate
        txtCurrentDate.MaxDate = MyCompany.ActiveFY.FyEndDate

        Me.ShowDialog()
        Return isDataUpdated
    End Function

    Private Sub frmChangeDate_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmChangeDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.isDataUpdated = True
        MyCompany.Company.CurrentDate = txtCurrentDate.Value
        MyCompany.Database.CurrentDateUpdate(MyCompany.Company.CurrentDate)
        ' Closed, not disposed here: under Mono a dialog disposed inside its own ShowDialog leaves
        ' every later dialog returning at once. FormClosing disposes it.
        Me.Close()
    End Sub

    Private Sub txtCurrentDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
