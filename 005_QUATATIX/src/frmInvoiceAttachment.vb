' Lets the user edit one invoice attachment in a modal dialog: its file path, a remark, and a
' yes/no choice for printing it in reports, with a picture preview. SelectAttachment fills the
' controls from the passed attachment, blocks in ShowDialog, then hands the object back and
' reports whether OK was pressed. The file can come from a file picker, a hand-note drawing form
' or a camera capture, and each of these writes its new path and remark straight to the
' attachment. Because of that, those changes stay on the object even after Cancel. The
' attachment's FilePathChanges event drives the preview.
Option Explicit On
Imports System.IO
Imports System.Drawing.Imaging
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports QUATATIX.Common
Public Class frmInvoiceAttachment
    ''' <summary>
    ''' Held WithEvents so the path-change handler below attaches to whichever attachment
    ''' SelectAttachment assigns.
    ''' </summary>
    Dim WithEvents aFile As VoucherItemAttachment
    Dim isUpdated As Boolean = False
    ''' <summary>
    ''' Returns True only when OK was pressed, because Cancel sets the flag False and it starts
    ''' False.
    ''' </summary>
    Public Function SelectAttachment(ByRef f As VoucherItemAttachment) As Boolean
        txtPrint.DisplayMember = "Value"
        txtPrint.ValueMember = "Key"
        ' Binds the print list to key/value pairs of the yes/no enum, so SelectedValue reads and
        ' writes the enum's key.
        txtPrint.DataSource = EnumHelper.ToList(GetType(gbData.Common.Common.YesNoEnum), False)

        ' Assigning to aFile attaches the FilePathChanges handler to this attachment.
        aFile = f
        PreviewImage(aFile.path)
        txtFilePath.Text = aFile.path
        txtRemark.Text = aFile.Remark
        txtPrint.SelectedValue = aFile.print_in_report

        ' Blocks until the OK or Cancel handler calls Close, and only then do the lines below run.
        Me.ShowDialog()
        Me.Dispose()
        ' Writes back through ByRef. aFile is never replaced, so the caller gets the same object
        ' it passed in.
        f = aFile
        Return isUpdated
    End Function
    Private Sub GbTextBox1_TextChanged(sender As Object, e As EventArgs) Handles txtFilePath.TextChanged

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles picPreview.Click

    End Sub

    Private Sub frmInvoiceAttachment_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub GbButton2_Click(sender As Object, e As EventArgs) Handles GbButton2.Click


        ' After the hand-note form returns, the path now in the text box and the remark "Hand
        ' Note" are written to the attachment.
        frmHandNote.DrawHandNote(txtFilePath.Text)
        txtRemark.Text = "Hand Note"
        aFile.Remark = txtRemark.Text
        aFile.path = txtFilePath.Text
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub PreviewImage(ByVal path As String)


        ' A missing or empty path clears the preview instead of raising an error.
        If File.Exists(path) Then


            Dim img As Image
            Try
                Using fs As Stream = File.OpenRead(path)
                    ' A copy, because an image read from a stream needs it open for its whole life.
                    img = New Bitmap(Image.FromStream(fs))

                End Using
                picPreview.Image = img
            Catch ex As Exception
                ' Any load failure, such as a file that is not an image, clears the preview and
                ' shows the message.
                picPreview.Image = Nothing
                manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
            End Try

        Else
            picPreview.Image = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Keeps the preview in step with the attachment whenever it raises FilePathChanges.
    ''' </summary>
    Private Sub aFile_FilePathChanges(path As String) Handles aFile.FilePathChanges
        PreviewImage(path)
    End Sub

    Private Sub cmdDelFile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdDelFile.LinkClicked

        ' Only an existing file is offered for deletion. If File.Delete throws, the text box and
        ' the attachment keep their old path.
        If File.Exists(aFile.path) Then
            If manager.MsgBox("Are you sure?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.Yes Then
                Try
                    File.Delete(aFile.path)
                    txtFilePath.Text = ""
                    aFile.path = ""
                Catch ex As Exception
                    manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
                End Try
            End If
        End If
    End Sub

    Private Sub cmdSelectFile_Click(sender As Object, e As EventArgs) Handles cmdSelectFile.Click
        ' Only an OK from the picker changes the path.
        If dlgSelectFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = dlgSelectFile.FileName
            aFile.path = txtFilePath.Text
        End If
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' Close ends ShowDialog, so these values must be set first for SelectAttachment to
        ' return them. (Disposing a dialog that is still shown leaves its owner disabled under Mono.)
        isUpdated = True
        aFile.print_in_report = txtPrint.SelectedValue
        aFile.Remark = txtRemark.Text
        aFile.path = txtFilePath.Text
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        isUpdated = False
        Me.Close()
    End Sub
    Private Sub cmdCapture_Click(sender As Object, e As EventArgs) Handles cmdCapture.Click

        Dim f As Image = Nothing

        ' ShowCam fills f through its argument, and f is drawn on only when it returns OK.
        Dim k = frmCam.ShowCam(f)
        If k = Windows.Forms.DialogResult.OK Then
            ' Stamps a caption and the current date and time in the top-left corner of the capture
            ' before it is saved.
            Dim g As Graphics = Graphics.FromImage(f)
            g.DrawString("Cam Image", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, New Rectangle(10, 10, 200, 50))
            g.DrawString(Now, New Font("Arial", 8), Brushes.Black, New Rectangle(10, 30, 200, 50))
            g.Save()
            g.Dispose()
            ' A new GUID name keeps each capture from overwriting an earlier one in the hand-notes
            ' workspace folder.
            txtFilePath.Text = MyCompany.Database.GetWorkSpace("Quatatix Data\Handnotes") & "\" & Guid.NewGuid.ToString & ".bmp"
            ' Through a stream: the path has backslashes, which only managed file calls map under Mono.
            Using fs As New FileStream(txtFilePath.Text, FileMode.Create)
                f.Save(fs, ImageFormat.Bmp)
            End Using
            txtRemark.Text = "Cam Image"
            aFile.Remark = txtRemark.Text
            aFile.path = txtFilePath.Text
        End If
    End Sub


End Class
