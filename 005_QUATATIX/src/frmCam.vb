''' <summary>
''' A modal dialog that lets the user pick a DirectShow video input device and frame size, shows a
''' live preview, grabs one frame on request and hands it back to the caller. On load the devices
''' are listed, and setting the combo index fires the selection handler, which builds the capture
''' device and lists its frame sizes before playback starts. A capture click sets a flag that the
''' next NewFrame event consumes, copying that frame into the preview box on the UI thread. Insert
''' stores the preview image, sets OK and closes, and ShowCam then returns it through its ByRef
''' argument.
''' </summary>
Public Class frmCam
    Dim Img As Image
    Dim CaptureNow As Boolean = False
    Public Function ShowCam(ByRef PicRef As Image) As DialogResult
        Me.ShowDialog()
        ' PicRef is replaced only when the dialog ends with OK, so on cancel the caller's image is
        ' left as it was.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then PicRef = Img
        Return Me.DialogResult
    End Function
    Private Sub EnumerateVideoDevices()
        videoDevices = New AForge.Video.DirectShow.FilterInfoCollection(AForge.Video.DirectShow.FilterCategory.VideoInputDevice)

        For Each videoDevice As AForge.Video.DirectShow.FilterInfo In videoDevices
            txtCams.Items.Add(videoDevice.Name)
        Next

        If txtCams.Items.Count > 0 Then
            ' The last-used camera index is read from the "Genral" section, defaulting to 0; a
            ' stale value such as 3 with two cameras falls back to 0.
            Dim camIndex As Integer = GetSetting(Application.ProductName, "Genral", "DefaultCam", 0)
            If camIndex < 0 OrElse camIndex >= txtCams.Items.Count Then camIndex = 0
            ' Setting SelectedIndex raises txtCams_SelectedIndexChanged, which creates videoDevice
            ' and fills the modes before Load calls CameraStart.
            txtCams.SelectedIndex = camIndex
        Else
            manager.MsgBox("Web cam not found!", MsgBoxStyle.Critical, "")
        End If
    End Sub
    Dim videoDevices As AForge.Video.DirectShow.FilterInfoCollection
    Dim videoCapabilities() As AForge.Video.DirectShow.VideoCapabilities
    Dim videoDevice As AForge.Video.DirectShow.VideoCaptureDevice
    ' Enumerate supported video modes ('capabilities' in DirectShow terms) for the specified device
    Private Sub EnumerateVideoModes(ByVal device As AForge.Video.DirectShow.VideoCaptureDevice)
        Me.Cursor = Cursors.WaitCursor
        txtMode.Items.Clear()

        Try

            ' present(ing) resolutions to the user.  
            videoCapabilities = videoDevice.VideoCapabilities

            For Each capabilty As AForge.Video.DirectShow.VideoCapabilities In videoCapabilities
                ' Several capabilities can share a frame size at different frame rates, so each
                ' size is listed once.
                If Not txtMode.Items.Contains(capabilty.FrameSize) Then
                    txtMode.Items.Add(capabilty.FrameSize)
                End If
            Next
            ' The placeholder keeps SelectedIndex = 0 valid; CameraStart then skips
            ' DesiredFrameSize because the array is empty.
            If videoCapabilities.Length = 0 Then
                txtMode.Items.Add("Not supported")
            End If

            txtMode.SelectedIndex = 0

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub CameraStart()
        ' With no camera found, videoDevice stays Nothing and nothing starts.
        If videoDevice IsNot Nothing Then

            ' If we select the resolution we (probably) want ...
            If videoCapabilities IsNot Nothing AndAlso
                videoCapabilities.Length > 0 Then

                ' Set it up.
                videoDevice.DesiredFrameSize = txtMode.SelectedItem
            End If

            VideoSourcePlayer1.VideoSource = videoDevice
            VideoSourcePlayer1.Start()

            ' Saving the index makes the next dialog open on the same device.
            SaveSetting(Application.ProductName, "Genral", "DefaultCam", txtCams.SelectedIndex)
        End If
    End Sub
    Private Sub CameraStop()
        If (VideoSourcePlayer1.VideoSource IsNot Nothing) Then
            ' WaitForStop blocks until the capture thread ends, so the source can be detached or
            ' restarted with no frames still arriving.
            VideoSourcePlayer1.SignalToStop()
            VideoSourcePlayer1.WaitForStop()
            VideoSourcePlayer1.VideoSource = Nothing
        End If
    End Sub
    Private Sub frmCam_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        CameraStop()
        Me.Dispose()
    End Sub
    Private Sub frmCamera_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EnumerateVideoDevices()
        CameraStart()
    End Sub

    Private Sub txtCams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtCams.SelectedIndexChanged
        ' Change the video device, enumerate it's supported modes, etc.
        If videoDevices.Count > 0 Then
            ' Combo positions match videoDevices positions because the list was filled by
            ' iterating that collection.
            videoDevice = New AForge.Video.DirectShow.VideoCaptureDevice(videoDevices(txtCams.SelectedIndex).MonikerString())

            ' Populate the caps box.                
            EnumerateVideoModes(videoDevice)
        End If
    End Sub

    Private Sub bntVideoSource_Click(sender As Object, e As EventArgs) Handles bntVideoSource.Click
        ' Use another preferred video resolution, if supported
        ' Create/setup the video device
        CameraStop()
        ' A restart is what applies a newly chosen device or frame size, since DesiredFrameSize is
        ' set only in CameraStart.
        CameraStart()

        ' Lock in on the selected resoulution we want in the combo box.
    End Sub

    Private Sub GbButton1_Click(sender As Object, e As EventArgs) Handles cmdCLose.Click

        CameraStop()
    End Sub

    Private Sub VideoSourcePlayer1_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer1.Click

    End Sub
    Private Delegate Sub SetImageCallBack(ByRef Img As Image)

    Private Sub SetImage(ByRef Img As Image)
        ' NewFrame runs on the capture thread, so BeginInvoke posts the update to the UI thread
        ' without waiting.
        If Me.picPreview.InvokeRequired Then
            Dim d As New SetImageCallBack(AddressOf SetImage)
            Me.picPreview.BeginInvoke(d, New Object() {Img})
        Else
            Dim oldImage As Image = picPreview.Image
            picPreview.Image = Img
            ' The previous preview is disposed unless it is the image already handed over in Img.
            If oldImage IsNot Nothing AndAlso oldImage IsNot Me.Img Then oldImage.Dispose()
            picPreview.Refresh()
        End If

    End Sub

    Private Sub VideoSourcePlayer1_NewFrame(sender As Object, ByRef image As System.Drawing.Bitmap) Handles VideoSourcePlayer1.NewFrame
        If CaptureNow Then
            ' Clearing the flag first means one click captures exactly one frame; Clone gives the
            ' preview its own bitmap.
            CaptureNow = False
            SetImage(image.Clone)
        End If
    End Sub

    Private Sub cmdCapture_Click(sender As Object, e As EventArgs) Handles cmdCapture.Click
        ' Clicks while stopped are ignored, since no frame would arrive to clear the flag.
        If VideoSourcePlayer1.IsRunning Then
            CaptureNow = True
        End If
    End Sub

    Private Sub GbButton3_Click(sender As Object, e As EventArgs) Handles GbButton3.Click
        If IsNothing(picPreview.Image) Then
            manager.MsgBox("No Image to insert!", MsgBoxStyle.OkOnly, "")
            Exit Sub
        End If
        Img = picPreview.Image
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' The later FormClosing call to CameraStop does nothing, because VideoSource is already
        ' Nothing.
        CameraStop()
        Me.Close()
    End Sub

    Private Sub CaptureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CaptureToolStripMenuItem.Click
        ' Menu items reuse the button handlers through PerformClick.
        cmdCapture.PerformClick()
    End Sub

    Private Sub InsertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertToolStripMenuItem.Click
        GbButton3.PerformClick()
    End Sub
End Class
