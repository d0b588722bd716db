''' <summary>
''' Modal message dialog. All buttons start hidden, and ShowMessage reveals only those for the
''' requested style. FormClosed disposes the form, so create a new instance for each message.
''' </summary>
Public Class frmMsgBox
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Displays a success\info\warning\error message
    ''' </summary>
    ''' <param name="Propmt">The text message that will be displayed to the user</param>
    ''' <param name="Buttons"> The Intial buttons that the message box would have. 
    ''' The available buttons are cancel ,Yes \ No, Ok, Ignore and Retry
    ''' default value is okay only with information
    ''' </param> 
    ''' <param name="Title">Message header. in case no title is provided,the application name will be used instead</param>
    Public Function ShowMessage(ByVal Propmt As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = "") As System.Windows.Forms.DialogResult
        ' The window text is always the product name, and the header falls back to it when Title
        ' is empty.
        Me.Text = Application.ProductName
        If (Not (Title = "")) Then
            lblHeader.Text = Title
        Else
            lblHeader.Text = Me.Text
        End If
        lblMessage.Text = Propmt

        ' Only these six exact values match. Combined flags such as YesNo Or Critical show no
        ' buttons and keep the designer icon.
        Select Case Buttons
            Case MsgBoxStyle.OkOnly
                cmdOk.Visible = 1
                Me.AcceptButton = cmdOk
                Me.CancelButton = cmdOk
                ' Image indices follow the ImageList key order: 0 info, 1 warning, 2 critical.
                msgIcon.Image = msgIcons.Images(0)
            Case MsgBoxStyle.Critical
                cmdOk.Visible = 1
                Me.AcceptButton = cmdOk
                Me.CancelButton = cmdOk
                msgIcon.Image = msgIcons.Images(2)
            Case MsgBoxStyle.OkCancel
                cmdOk.Visible = 1
                cmdCancel.Visible = 1
                Me.AcceptButton = cmdOk
                Me.CancelButton = cmdCancel
                msgIcon.Image = msgIcons.Images(0)
            Case MsgBoxStyle.YesNo
                cmdYes.Visible = 1
                cmdNo.Visible = 1
                Me.AcceptButton = cmdYes
                Me.CancelButton = cmdNo
                msgIcon.Image = msgIcons.Images(1)
            ' DefaultButton2 here selects the Ignore and Ok pair, not a default button.
            Case MsgBoxStyle.DefaultButton2
                cmdIgnore.Visible = 1
                cmdOk.Visible = 1
                Me.AcceptButton = cmdIgnore
                Me.CancelButton = cmdOk
                msgIcon.Image = msgIcons.Images(1)
            Case MsgBoxStyle.RetryCancel
                cmdCancel.Visible = 1
                cmdOk.Visible = 1
                ' The Retry button is cmdOk relabelled, so choosing Retry returns OK.
                cmdOk.Text = "Retry"
                Me.AcceptButton = cmdOk
                Me.CancelButton = cmdCancel
                msgIcon.Image = msgIcons.Images(1)
        End Select

        Me.ShowDialog()
        Return Me.DialogResult
    End Function
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub cmdYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYes.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub cmdNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNo.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs after every close, whichever button ended the dialog. The main window gets the focus back
    ''' only when it is open: making it here, under Mono, hid the dialog this one was shown over.
    ''' </summary>
    Private Sub frmMsgBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        If Application.OpenForms("frmMain") IsNot Nothing Then Application.OpenForms("frmMain").Focus()
    End Sub
    Private Sub lblHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHeader.Click

    End Sub
    Private Sub cmdIgnore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIgnore.Click
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
        Me.Close()
    End Sub
    Private Sub frmMsgBox_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

End Class
