Imports System.Drawing.Design
Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' DateTimePicker that recolours the caption label in MyLabel while focused. Enter and Backspace
''' move focus.
''' </summary>
Public Class gbDateTimePicker

#Region " Constructors "

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Format = DateTimePickerFormat.Custom
        Me.CalendarFont = Drawing.SystemFonts.MenuFont
    End Sub

#End Region

    Private Sub gbDateTimePicker_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.StyleChanged

    End Sub

    ''' <summary>
    ''' A date outside MinDate..MaxDate (such as an unset Date bound before the form shows) is
    ''' shown as the nearest allowed date instead of throwing.
    ''' </summary>
    <Bindable(True)>
    Public Shadows Property Value As Date
        Get
            Return MyBase.Value
        End Get
        Set(value As Date)
            If value < MinDate Then value = MinDate
            If value > MaxDate Then value = MaxDate
            MyBase.Value = value
        End Set
    End Property

    ''' <summary>
    ''' May be Nothing, in which case no label is recoloured.
    ''' </summary>
    Public Property MyLabel As Label
    Private lblPrvBackColor As Drawing.Color
    Private PrvBackColor As Drawing.Color

    ''' <summary>
    ''' The drop-down calendar takes the menu font, as gbDateBox's calendar does in its drop-down.
    ''' Under Mono the picker gives its calendar its own font whenever that changes, and a day's
    ''' number at 8.25 pt is a pixel taller than its cell, so no day is drawn.
    ''' </summary>
    Private Sub gbDateTimePicker_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FontChanged
        Me.CalendarFont = Drawing.SystemFonts.MenuFont
    End Sub

    Private Sub gbDateTimePicker_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded

    End Sub

    Private Sub gbDateTimePicker_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        VerifyLib()
        If Not IsNothing(MyLabel) Then
            ' lblPrvBackColor holds the label's foreground colour and is restored on LostFocus.
            lblPrvBackColor = MyLabel.ForeColor
            MyLabel.ForeColor = HighlightLabelForeColor
        End If
    End Sub
    Private Sub gbDateTimePicker_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves to the next control in tab order and Backspace to the previous one.
                SendKeys.Send("{tab}")
                e.Handled = True
                e.SuppressKeyPress = True
            Case Keys.Back
                ' Suppressing the key press keeps Backspace from reaching the picker's date
                ' fields.
                e.Handled = True
                e.SuppressKeyPress = True
                SendKeys.Send("+{tab}")
        End Select
    End Sub


    Private Sub gbDateTimePicker_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus

        If Not IsNothing(MyLabel) Then
            MyLabel.ForeColor = lblPrvBackColor
        End If
    End Sub

    Private Sub gbDateTimePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged

    End Sub

    Private Sub gbDateTimePicker_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validating

    End Sub
End Class
