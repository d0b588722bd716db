' Modal dialog for creating or editing one user record. Callers use AddNew or Edit, which prepare
' the shared Usr object, bind the controls to it through BS, show the form modally and return its
' DialogResult. Typing in the controls updates Usr at once. cmdSave checks the required fields,
' writes Usr to the database and sets OK; any other way of closing leaves Cancel.
Imports System
Imports System.Windows.Forms
Imports QUATATIX.bradeRix

Public Class frmUser
    Private Usr As New user
    Private BS As New BindingSource
    ''' <summary>
    ''' The type list is filled before the SelectedValue binding, so the bound isAdmin value can
    ''' match an item's Key. Called once per dialog, after Usr is prepared.
    ''' </summary>
    Private Sub BindControl()
        Me.txtUserType.DisplayMember = "Value"
        Me.txtUserType.ValueMember = "Key"
        Me.txtUserType.DataSource = EnumHelper.ToList(GetType(QUATATIX.bradeRix.Common.Common.UserEnum), False)
        Me.BS.DataSource = Usr
        Me.txtTitle.DataBindings.Add("Text", BS, "title", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.txtEmail.DataBindings.Add("Text", BS, "email", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.txtMobile.DataBindings.Add("Text", BS, "mobile", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.txtPassword.DataBindings.Add("Text", BS, "pwd", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.txtUserType.DataBindings.Add("SelectedValue", BS, "isAdmin", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub
    Public Function AddNew() As System.Windows.Forms.DialogResult
        ' Preset to Cancel, so closing by cmdCancel or the window's close box reports Cancel; only
        ' a successful save sets OK.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Usr.Stat = QUATATIX.bradeRix.Common.Common.RowState.AddNew
        BindControl()
        Me.ShowDialog()
        AddNew = Me.DialogResult
    End Function
    Public Function Edit(ByVal ID As Integer) As System.Windows.Forms.DialogResult
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Usr.id = ID
        ' User ID 1 gets its type selector locked, so that user's type cannot be changed here.
        If ID = 1 Then Me.txtUserType.Enabled = False
        ' Loaded before BindControl, so the controls show the stored values when bound.
        Usr.Load(MyCompany.Database)
        BindControl()
        Me.ShowDialog()
        Edit = Me.DialogResult
    End Function
    Private Sub frmUser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form disposes itself on closing, so each instance serves one AddNew or Edit call.
        Me.Dispose()
    End Sub
    Private Sub frmUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Fields are checked in order: title, email, mobile. The first empty one stops the save
        ' and gets focus. The password is not checked.
        If txtTitle.Text = "" Then
            manager.MsgBox("Enter user title!", MsgBoxStyle.Critical, "")
            txtTitle.Focus()
            Exit Sub
        End If
        If txtEmail.Text = "" Then
            manager.MsgBox("Enter user email!", MsgBoxStyle.Critical, "")
            txtEmail.Focus()
            Exit Sub
        End If
        If txtMobile.Text = "" Then
            manager.MsgBox("Enter user mobile!", MsgBoxStyle.Critical, "")
            txtMobile.Focus()
            Exit Sub
        End If

        Try
            Usr.SendToDB(MyCompany.Database)
            ' When the edited user is the signed-in user, MyCompany.User is reloaded so it carries
            ' the saved values.
            If Usr.id = MyCompany.User.id Then MyCompany.User.Load(MyCompany.Database)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As gbException
            manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
