''' <summary>
''' Paints its own text and up to four border lines. DrawText does all the drawing and runs both
''' from OnPaint and whenever Text is set, so a new value appears immediately. Border and alignment
''' changes show on the next such call.
''' </summary>
Public Class gbLabel
    Inherits Control

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Form Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    Public Sub New()

    End Sub

    Public Property DisplayIndex As Long
    Public Property RowIndex As Integer
    Public Property ColumnIndex As Integer
    Dim _isLink As Boolean = False
    ''' <summary>
    ''' Setting True switches to an underlined copy of the current font and blue text. Setting False
    ''' leaves both unchanged.
    ''' </summary>
    Public Property isLink As Boolean
        Get
            Return _isLink
        End Get
        Set(value As Boolean)
            _isLink = value
            If value Then
                Font = New Font(Font.FontFamily, Font.Size, FontStyle.Underline)
                ForeColor = Color.Blue
            End If

        End Set
    End Property
    Dim _Text As String = ""
    Public Overrides Property Text As String
        Get
            Return _Text
        End Get
        Set(value As String)
            _Text = value
            DrawText()
        End Set
    End Property
    Dim _BackColor As Color = Color.White
    Public Overrides Property BackColor As Color
        Get
            Return _BackColor

        End Get
        Set(value As Color)
            ' Forwarded to the base control so its background painting matches the colour DrawText
            ' clears to.
            _BackColor = value
            MyBase.BackColor = _BackColor
        End Set
    End Property

    Public Property BorderColor As Color = Color.Black
    Public Property BorderWidth As Integer = 1
    Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleLeft
    Public Property BorderLeft As Boolean = True
    Public Property BorderRight As Boolean = True
    Public Property BorderTop As Boolean = True
    Public Property BorderBottom As Boolean = True

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        DrawText()
    End Sub
    Private Sub DrawText()

        ' Drawing through CreateGraphics rather than the paint event's Graphics lets the Text
        ' setter repaint outside a paint cycle.
        Dim g As Graphics = CreateGraphics()
        g.Clear(BackColor)
        Dim TextWidth As Integer = TextRenderer.MeasureText(Text, Font).Width
        Select Case TextAlign
            Case ContentAlignment.MiddleLeft
                g.DrawString(Text, Font, New SolidBrush(ForeColor), New PointF(Padding.Left, Padding.Top))
            Case ContentAlignment.MiddleRight
                ' With Width 100, text width 40 and Padding.Left 3, the text starts at x 57. Other
                ' alignments draw no text.
                g.DrawString(Text, Font, New SolidBrush(ForeColor), New PointF(Width - TextWidth - Padding.Left, Padding.Top))
        End Select
        Dim MyBorder As New Pen(BorderColor, BorderWidth)
        ' Lines are inset by BorderWidth so the right and bottom edges stay inside the control.
        ' With Width 100 and width 1, the right line sits at x 99.
        If BorderTop Then g.DrawLine(MyBorder, 0, 0, Width - BorderWidth, 0)
        If BorderRight Then g.DrawLine(MyBorder, Width - BorderWidth, 0, Width - BorderWidth, Height)
        If BorderLeft Then g.DrawLine(MyBorder, 0, 0, 0, Height)
        If BorderBottom Then g.DrawLine(MyBorder, 0, Height - BorderWidth, Width - BorderWidth, Height - BorderWidth)
        MyBorder.Dispose()
        g.Dispose()
    End Sub
End Class
