' Provides a modal drawing pad. DrawHandNote puts a white bitmap the size of the picture box into
' PicPaintArea, shows the form, and then returns the saved file path and whether a save happened.
' CurrentToolID decides how mouse events change that bitmap: 1 draws pen lines, 2 erases with
' white squares, 3 stamps text and 4 stamps a loaded image. Every tool draws straight into
' PicPaintArea.Image and invalidates the box. Before each stroke or stamp, a copy of the bitmap
' goes onto UndoList so Ctrl+Z can put an earlier copy back.
Imports System.Drawing.Drawing2D
Public Class frmHandNote

#Region " classlevel declarations"
    ''' <summary>
    ''' isUpdated turns True only in cmdSave_Click. _Previous holds the last mouse point of a drag
    ''' and is Nothing when no button is down, so MouseMove draws only between MouseDown and
    ''' MouseUp.
    ''' </summary>
    Private isUpdated As Boolean, _Previous As Point?
    Private myPen As New Pen(Color.Black)
    ' The eraser paints with the canvas colour.
    Private myBrush As New SolidBrush(Color.White)
    ''' <summary>
    ''' Starts at 0, which none of the mouse handlers act on, so nothing is drawn until a tool
    ''' button or menu item is chosen.
    ''' </summary>
    Private CurrentToolID As Integer
    Private ImageFilePath As String
    ''' <summary>
    ''' Image loaded for the insert tool (4). It is disposed after it is stamped or when another
    ''' file replaces it.
    ''' </summary>
    Private tmpBitmap As Bitmap
    ''' <summary>
    ''' Stamp size for the insert tool, set only by the resize menu through GetResize.
    ''' </summary>
    Private tmpSize As Size
    ''' <summary>
    ''' Canvas snapshots with the oldest first; AddToUndoList keeps at most 20 of them.
    ''' </summary>
    Private UndoList As New List(Of Bitmap)
    ''' <summary>
    ''' Gate read by AddToUndoList. Each caller sets it to True just before asking for a snapshot,
    ''' and MouseUp sets it to True again.
    ''' </summary>
    Private EnableUndoList As Boolean
    Private penCursor As Cursor, eraserCursor As Cursor
#End Region

#Region " methods "

    ''' <summary>
    ''' The caller's imgPath is overwritten after the dialog closes. It receives Nothing unless Save
    ''' was pressed on this instance, and the return value tells the two cases apart.
    ''' </summary>
    Public Function DrawHandNote(ByRef imgPath As String) As Boolean
        Dim canvas As Bitmap
        canvas = New Bitmap(PicPaintArea.Width, PicPaintArea.Height)
        Using g = Graphics.FromImage(canvas)
            g.Clear(Color.White)
        End Using
        PicPaintArea.Image = canvas
        Me.ShowDialog()
        imgPath = ImageFilePath
        Return isUpdated
    End Function
#End Region

#Region " Fornm Functions "
    Private Sub frmHandNote_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here means the form cannot be shown again. DrawHandNote still reads its plain
        ' fields after ShowDialog returns.
        Me.Dispose()
    End Sub
    Private Sub frmHandNote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' = binds tighter than And, so this tests Ctrl held together with Z.
        If e.Control And e.KeyCode = Keys.Z Then
            If UndoList.Count > 0 Then
                ' The most recent snapshot becomes the live canvas and is dropped from the list,
                ' so each Ctrl+Z goes back one more step.
                PicPaintArea.Image = UndoList.Last()
                UndoList.Remove(UndoList.Last())
                PicPaintArea.Invalidate()
            End If
        End If
    End Sub
    Private Sub frmHandNote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub
    Private Sub frmHandNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

#Region " PictureBox Events & Functions"

#Region " picPaintArea"
    Private Sub PicPaintArea_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PicPaintArea.LoadCompleted

    End Sub
    ''' <summary>
    ''' GetThumbnailImage requires an abort delegate; returning False lets the thumbnail always
    ''' finish.
    ''' </summary>
    Function ThumbnailCallback() As Boolean
        Return False
    End Function

    Private Sub PicPaintArea_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicPaintArea.MouseClick
        Dim position As Point, txt As TextBox, g As Graphics, resizedBMP As Bitmap, p As Point
        Select Case CurrentToolID
            Case 3 ' Add Text
                EnableUndoList = True
                AddToUndoList()
                position = e.Location
                ' Shifts the drop point 16 pixels up and to the left of the click. A click at
                ' (100, 50) writes text from (84, 34).
                position.X -= 16
                position.Y -= 16
                txt = New TextBox
                ' The snapshot was taken before the dialog, so a cancelled dialog still leaves an
                ' undo entry.
                If frmAddText.AddText(txt) = True Then
                    g = Graphics.FromImage(PicPaintArea.Image)
                    Using g
                        ' The colour button's BackColor holds the current ink colour. It is copied
                        ' into myPen before each use because choosing the eraser sets myPen to
                        ' white.
                        myPen.Color = ToolStripButton1.BackColor
                        g.DrawString(txt.Text, txt.Font, myPen.Brush, position)
                        PicPaintArea.Invalidate()
                    End Using
                End If
            Case 4 ' Insert Image
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    EnableUndoList = True
                    AddToUndoList()
                    p = e.Location
                    p.X -= 16
                    p.Y -= 16
                    g = Graphics.FromImage(PicPaintArea.Image)
                    Using g
                        myPen.Color = ToolStripButton1.BackColor
                        ' Draws the picture scaled to tmpSize. The 16-pixel shift is half of the
                        ' 32x32 thumbnail used as the cursor.
                        g.DrawImage(tmpBitmap, p.X, p.Y, tmpSize.Width, tmpSize.Height)
                        PicPaintArea.Invalidate()
                    End Using
                    ' The loaded image is used for only one stamp; another stamp needs the file to
                    ' be opened again.
                    tmpBitmap.Dispose()

                    'Set back to Normal mode
                    CurrentToolID = 1
                    EraserToolStripMenuItem.Checked = False
                    toolType.Image = PenToolStripMenuItem.Image
                Else
                    ' Any non-left click opens the size menu at the pointer instead of stamping.
                    ResizeImage.Show(DirectCast(sender, Control), e.Location)
                End If

        End Select
    End Sub

    Private Sub PicPaintArea_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicPaintArea.MouseDown
        ' Recorded for every button, and it is the starting point of the first segment drawn in
        ' MouseMove.
        _Previous = e.Location
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Select Case CurrentToolID
                Case 1 ' Pen Icon
                    EnableUndoList = True
                    AddToUndoList()
                    ' Switched off right after the snapshot, so one whole stroke produces one undo
                    ' entry.
                    EnableUndoList = False
                Case 2 ' Eraser Icon
                    EnableUndoList = True
                    AddToUndoList()
                    EnableUndoList = False
            End Select
        End If
    End Sub
    Private Sub AddToUndoList()
        If EnableUndoList = True Then
            ' When the list is full, the oldest snapshot is dropped first, so adding a 21st leaves
            ' 20.
            If UndoList.Count = 20 Then UndoList.Remove(UndoList.First())
            If IsNothing(PicPaintArea.Image) = False Then
                ' A new Bitmap copies the pixels, so later drawing into the canvas does not change
                ' the snapshot.
                UndoList.Add(New Bitmap(PicPaintArea.Image))
            End If
        End If

    End Sub

    Private Sub PicPaintArea_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicPaintArea.MouseMove
        Select Case CurrentToolID
            Case 1 ' Pen Icon
                ' The cursor is built from resource bytes once, on the first move, and reused
                ' after that.
                If penCursor Is Nothing Then
                    Using ms = New System.IO.MemoryStream(My.Resources.files.pen)
                        penCursor = New Cursor(ms)
                    End Using
                End If
                PicPaintArea.Cursor = penCursor
                ' Each move draws a segment from the last point to the current one and then moves
                ' the last point forward, which gives a continuous line.
                If _Previous.HasValue Then
                    Using g As Graphics = Graphics.FromImage(PicPaintArea.Image)
                        myPen.Color = ToolStripButton1.BackColor
                        g.DrawLine(myPen, _Previous.Value, e.Location)
                    End Using
                    PicPaintArea.Invalidate()
                    _Previous = e.Location
                End If
            Case 2 ' Eraser Icon
                If eraserCursor Is Nothing Then
                    Using ms As New System.IO.MemoryStream(My.Resources.files.eraser)
                        eraserCursor = New Cursor(ms)
                    End Using
                End If
                PicPaintArea.Cursor = eraserCursor
                If _Previous.HasValue Then
                    Using g As Graphics = Graphics.FromImage(PicPaintArea.Image)
                        ' The eraser ignores pen width. It paints a fixed 10x10 square whose
                        ' top-left corner is the previous point, in the same white that
                        ' DrawHandNote and the Clear button use.
                        g.FillRectangle(myBrush, New Rectangle(_Previous, New Size(10, 10)))
                    End Using
                    PicPaintArea.Invalidate()
                    _Previous = e.Location
                End If
        End Select
    End Sub
    Private Sub PicPaintArea_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicPaintArea.MouseUp
        ' Clearing the point stops MouseMove from drawing until the next press.
        _Previous = Nothing
        EnableUndoList = True

    End Sub
#End Region

#End Region

#Region " ToolStrip Item's Events & Functions "

    'IDs command (1=Pen Tool , 2=Eraser Tool , 3=Text Tool , 4=Image Tool)
    Private Sub PenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PenToolStripMenuItem.Click
        CurrentToolID = 1
        EraserToolStripMenuItem.Checked = False
        toolType.Image = PenToolStripMenuItem.Image
    End Sub

    Private Sub EraserToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EraserToolStripMenuItem.Click
        CurrentToolID = 2
        PenToolStripMenuItem.Checked = False
        myPen.Color = Color.White
        toolType.Image = EraserToolStripMenuItem.Image

    End Sub
    Private Sub ToolStripDropDownButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click

    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        myPen.Width = 1
        ' Each size item sets one of the widths 1 to 5. The same call follows in each of them,
        ' given the size dropdown and the clicked item.
        manager.UncheckOtherMenuItems(ToolStripDropDownButton1, sender)
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        myPen.Width = 2
        manager.UncheckOtherMenuItems(ToolStripDropDownButton1, sender)
    End Sub
    Private Sub PtToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem.Click
        myPen.Width = 3
        manager.UncheckOtherMenuItems(ToolStripDropDownButton1, sender)
    End Sub
    Private Sub PtToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem1.Click
        myPen.Width = 4
        manager.UncheckOtherMenuItems(ToolStripDropDownButton1, sender)
    End Sub
    Private Sub PtToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem2.Click
        myPen.Width = 5
        manager.UncheckOtherMenuItems(ToolStripDropDownButton1, sender)
    End Sub
    Private Sub ToolStripContainer1_TopToolStripPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If ColorDialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Storing the colour on the button keeps it visible and gives the pen and text tools a
            ' source to reset myPen from.
            ToolStripButton1.BackColor = ColorDialogBox.Color
            myPen.Color = ColorDialogBox.Color
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim myCallBack As System.Drawing.Image.GetThumbnailImageAbort
        Dim myThumbnail As Image
        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CurrentToolID = 4 ' IDs command (1=Pen Tool , 2=Eraser Tool , 3=Text Tool , 4=Image Tool)
            Dim mybmp As Bitmap
            myCallBack = AddressOf ThumbnailCallback
            ' Releases the previously loaded picture before replacing it.
            If tmpBitmap IsNot Nothing Then tmpBitmap.Dispose()
            tmpBitmap = New Bitmap(dlgOpenFile.FileName)
            ' A 32x32 thumbnail of the chosen picture becomes the cursor, previewing what a left
            ' click will stamp.
            myThumbnail = tmpBitmap.GetThumbnailImage(32, 32, myCallBack, IntPtr.Zero)
            mybmp = New Bitmap(myThumbnail)
            myThumbnail.Dispose()
            PicPaintArea.Cursor = New Cursor(mybmp.GetHicon)
            mybmp.Dispose()
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If manager.MsgBox("Are you sure?", MsgBoxStyle.YesNo, "") = Windows.Forms.DialogResult.Yes Then
            Dim g = Graphics.FromImage(PicPaintArea.Image)
            Using g
                g.Clear(Color.White)
                ' The undo history is emptied with the clear, so a cleared canvas cannot be
                ' brought back with Ctrl+Z.
                UndoList.Clear()
                PicPaintArea.Invalidate()
            End Using
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim mybmp As Bitmap
        ' The text tool's cursor is made from the toolbar button's own icon.
        mybmp = New Bitmap(ToolStripButton4.Image)
        PicPaintArea.Cursor = New Cursor(mybmp.GetHicon)
        mybmp.Dispose()
        CurrentToolID = 3
    End Sub

    Private Sub PicPaintArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPaintArea.Click

    End Sub
    Private Sub ToolStripButton3_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SelectImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub X100ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Function GetResize(ByVal Factor As Integer) As Size
        Dim p, l As Integer, s As Size
        p = tmpBitmap.Width
        l = tmpBitmap.Height
        s.Width = Factor
        ' The height keeps the loaded image's aspect ratio for the given width. For 800x600 and
        ' Factor 200, 600 / 800 * 200 = 150, so the size is 200x150. / gives a Double that is
        ' rounded when stored in Height.
        s.Height = (l / p) * Factor
        Return s
    End Function
    Private Sub SmallToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmallToolStripMenuItem.Click
        ' Small, medium, big and large set stamp widths of 100, 200, 300 and 400 pixels.
        tmpSize = GetResize(100)
        manager.UncheckOtherMenuItems(ResizeImage, sender)

    End Sub

    Private Sub MidiumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MidiumToolStripMenuItem.Click
        tmpSize = GetResize(200)
        manager.UncheckOtherMenuItems(ResizeImage, sender)

    End Sub

    Private Sub BigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BigToolStripMenuItem.Click
        tmpSize = GetResize(300)
        manager.UncheckOtherMenuItems(ResizeImage, sender)

    End Sub

    Private Sub LargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeToolStripMenuItem.Click
        tmpSize = GetResize(400)
        manager.UncheckOtherMenuItems(ResizeImage, sender)

    End Sub

    Private Sub toolType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolType.Click

    End Sub

    Private Sub PicPaintArea_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPaintArea.MouseEnter

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closing without saving leaves isUpdated False and ImageFilePath Nothing for DrawHandNote
        ' to return.
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' This is set before the form closes, so DrawHandNote returns True only after a save.
        isUpdated = True
        ' A new GUID gives every saved note its own file name in the workspace folder. The bitmap
        ' is written through a stream (the path has backslashes, which only managed file calls
        ' map under Mono) in the format of the .bmp extension.
        ImageFilePath = MyCompany.Database.GetWorkSpace("Quatatix Data\Handnotes") & "\" & Guid.NewGuid.ToString & ".bmp"
        Using fs As New IO.FileStream(ImageFilePath, IO.FileMode.Create)
            PicPaintArea.Image.Save(fs, Imaging.ImageFormat.Bmp)
        End Using
        Me.Close()
    End Sub
#End Region

End Class
