' Extends a text box with entry helpers: highlighting itself and an optional linked label on
' focus, Enter-to-Tab navigation, capitalising words as they are typed, and escaping the text for
' LIKE patterns. GotFocus saves the current colours before highlighting, and LostFocus restores
' them, so the two handlers work as a pair.
Imports System.ComponentModel
Public Class gbTextBox
    Inherits TextBox

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Form Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Property MyLabel As Label
    Public Property AutoCap As Boolean = False
    ''' <summary>
    ''' Colours saved by GotFocus and restored by LostFocus. lblPrvBackColor holds the label's
    ''' ForeColor.
    ''' </summary>
    Dim PrvBackColor As Color
    Dim lblPrvBackColor As Color

    Public Property AutoTab As Boolean = True
    ''' <summary>
    ''' Brackets ], [, % and * and doubles single quotes, so "50%" becomes "50[%]" and "O'Neil"
    ''' becomes "O''Neil" inside a quoted LIKE pattern.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal value As String) As String
        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder(value.Length)
        For i As Integer = 0 To value.Length - 1
            Dim c As Char = value.Chars(i)

            Select Case c
                Case "]"c, "["c, "%"c, "*"c
                    sb.Append("[").Append(c).Append("]")
                    Exit Select
                Case "'"c
                    sb.Append("''")
                    Exit Select
                Case Else
                    sb.Append(c)
                    Exit Select
            End Select
        Next

        Return sb.ToString()
    End Function
    Public ReadOnly Property EscapeSring As String
        Get
            EscapeSring = EscapeLikeValue(Text)
        End Get
    End Property
    Private Sub gbTextBox_GotFocus(sender As Object, e As EventArgs) Handles MyBase.GotFocus
        SelectAll()
        If Not IsNothing(MyLabel) Then
            lblPrvBackColor = MyLabel.ForeColor
            MyLabel.ForeColor = HighlightLabelForeColor
        End If

        PrvBackColor = BackColor

        BackColor = HighlightControlBackColor
    End Sub

    Private Sub gbTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.Control Then
            ' Ctrl+Enter returns before the AutoTab check, so it is never turned into a Tab.
            If e.KeyCode = Keys.Enter Then Exit Sub
        End If

        If AutoTab Then
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Return
                    ' Sends Tab to move focus on and suppresses the Enter, so the box never
                    ' receives it.
                    Windows.Forms.SendKeys.Send("{tab}")
                    e.Handled = True
                    e.SuppressKeyPress = True
                Case Keys.Back
                    ' Backspace with the caret at the start and no selection moves focus back;
                    ' anywhere else it deletes as usual.
                    If CType(sender, gbTextBox).SelectionStart = 0 AndAlso CType(sender, gbTextBox).SelectionLength = 0 Then
                        e.Handled = True
                        e.SuppressKeyPress = True
                        Windows.Forms.SendKeys.Send("+{tab}")
                    End If
            End Select

        End If

    End Sub
    Private Sub gbTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If AutoCap Then

            ' Upper-cases the typed character when the box is empty or its last character is a
            ' space. This checks the end of Text, not the caret position.
            If Text.Length = 0 Then
                e.KeyChar = UCase(e.KeyChar)
            Else
                If Asc(Text.Last) = 32 Then
                    e.KeyChar = UCase(e.KeyChar)
                End If
            End If

        End If

    End Sub
    Private Sub gbTextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

    End Sub

    Private Sub gbTextBox_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus
        If Not IsNothing(MyLabel) Then
            MyLabel.ForeColor = lblPrvBackColor
        End If
        BackColor = PrvBackColor

    End Sub
    Private Sub gbTextBox_TextChanged(sender As Object, e As EventArgs) Handles MyBase.TextChanged
    End Sub


End Class
