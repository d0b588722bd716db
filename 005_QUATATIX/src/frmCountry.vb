''' <summary>
''' Collects a country title in a modal dialog, writes it to the database and reports back whether a
''' record was created. AddNew sets the action to Create before showing the dialog. The OK handler
''' reads that action to decide whether to save, then sets the status to Created so that AddNew can
''' return it once the dialog closes.
''' </summary>
Public Class frmCountry

#Region "Declaration"
    Dim A As gbData.Common.Common.Action
    ''' <summary>
    ''' Keeps its default value unless the OK handler saves or FlagDirty is called; AddNew returns
    ''' it after the dialog closes.
    ''' </summary>
    Private isDataUpdated As gbData.Common.Common.MasterStatus
    Dim CloseAfterSave As Boolean = False
    Private c As Country = New Country
#End Region

#Region "Methods"
    Public Sub FlagDirty()
        isDataUpdated = gbData.Common.Common.MasterStatus.Updated
    End Sub

    Public Function AddNew() As gbData.Common.Common.MasterStatus
        A = gbData.Common.Common.Action.Create
        Me.ShowDialog()
        Return isDataUpdated
    End Function
#End Region

#Region "Events"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty title keeps the dialog open with focus on the text box, so nothing is saved.
        If txtTitle.Text = "" Then
            manager.MsgBox("Country name is required!", MsgBoxStyle.Critical, "")
            txtTitle.Focus()
            Exit Sub
        Else
            Dim B As CountryBL = New CountryBL
            'Assign properties
            c.Title = txtTitle.Text
            Select Case A
                Case gbData.Common.Common.Action.Create
                    MyCompany.Database.CountryToDB(c)
                    A = gbData.Common.Common.Action.Save
                    Me.isDataUpdated = gbData.Common.Common.MasterStatus.Created
                Case Else
            End Select
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmCountry_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmCountry_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
#End Region

End Class
