Imports System
Imports System.Net
Imports System.IO

Public Class frmRepairDB

    Const pid As Integer = 1
    ''' <summary>
    ''' Placeholders {0} to {3} are filled by btnActivateRegister with the email, password and
    ''' license number text boxes and the machine name, in that order.
    ''' </summary>
    ReadOnly uri As String = My.Settings.LicenseServerUrl & "/crm/license/register/?e={0}&p={1}&l={2}&pid=1&mn={3}"

    Private Sub frmRepairDB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Register " & Application.ProductName
    End Sub
    Public Function ShowRepair() As DialogResult
        Me.ShowDialog()
        Return DialogResult.Cancel
    End Function
    ''' <summary>
    ''' Closing with Cancel leaves the form without contacting the server.
    ''' </summary>
    Private Sub GbButton2_Click(sender As Object, e As EventArgs) Handles GbButton2.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnActivateRegister()
        Dim address As String
        address = String.Format(uri, txtEmail.Text, txtPassword.Text, txtLicenseNumber.Text, Environment.MachineName)
        Try
            ' Any failure in creating, sending or reading the request, including an HTTP error
            ' status that GetResponse raises as a WebException, ends in the catch below, which
            ' shows only the exception message.
            Dim request As HttpWebRequest = HttpWebRequest.Create(address)
            request.KeepAlive = False
            Using response As HttpWebResponse = request.GetResponse()
                Dim strm As Stream = response.GetResponseStream()
                Dim reader As New StreamReader(strm)
                ' The whole body is read as one string so CheckResponse can match it against exact
                ' codes and split it.
                CheckResponse(reader.ReadToEnd())
            End Using
        Catch ex As Exception
            manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub
    Private Function CheckResponse(ByVal s As String) As Boolean
        ' A body not starting with the eight-character marker is treated as an error code; a code
        ' other than A0 to A3 shows no message but still returns False.
        If Not (Microsoft.VisualBasic.Left(s, 8) = "HIVEDANT") Then
            Select Case s
                Case "A0"
                    manager.MsgBox("Invalid email id or password!", MsgBoxStyle.Critical, "")
                Case "A1"
                    manager.MsgBox("Invalid license number!", MsgBoxStyle.Critical, "")
                Case "A2"
                    manager.MsgBox("License is not valid for this product!", MsgBoxStyle.Critical, "")
                Case "A3"
                    manager.MsgBox("License is already activated. please surrender your previous license first.", MsgBoxStyle.Critical, "")
            End Select
            Return False
        End If

        ' A success body must be exactly six pipe-separated fields, the marker then five values; a
        ' body of the marker plus four values splits into five parts and is rejected with message
        ' A.
        Dim arr() As String = s.Split("|"c)
        If Not IsArray(arr) Or Not arr.Count = 6 Then
            manager.MsgBox("A: Invalid response received!", MsgBoxStyle.Critical, "")
            Return False
        End If
        If Not arr(0) = "HIVEDANT" Then
            manager.MsgBox("B: Invalid response received!", MsgBoxStyle.Critical, "")
            Return False
        End If

        MyDbrt.DBRT.A = arr(1)
        MyDbrt.DBRT.B = arr(2)
        ' CDate uses the current culture, so fields 3 and 4 must be date text it can parse, or the
        ' exception reaches the catch in btnActivateRegister.
        MyDbrt.DBRT.D = CDate(arr(3))
        MyDbrt.DBRT.E = CDate(arr(4))
        MyDbrt.DBRT.F = arr(5)
        MyDbrt.SL()
        ' After this message, End terminates the whole application, so a successful registration
        ' never returns to the caller.
        manager.MsgBox("License registered successfully, please re-start application.", MsgBoxStyle.OkOnly, "")
        End
    End Function
    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles GbButton1.Click
        btnActivateRegister()
    End Sub

    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged

    End Sub

    Private Sub txtLicenseNumber_TextChanged(sender As Object, e As EventArgs) Handles txtLicenseNumber.TextChanged

    End Sub
End Class
