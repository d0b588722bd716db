' Holds an optional date in a text box, which the user can type in or pick from a MonthCalendar
' shown in a drop-down under the box. Setting Value writes the date as text in the current
' culture's short date pattern. Picking a date goes through Value and raises ValueChanged. Typed
' text is parsed only on Validating, after a key press has marked the box as edited, and is then
' either stored or cleared with an ErrorProvider1 message. The allowed range lives in the
' calendar's MinDate and MaxDate, so picking, typing and setting all check the same bounds.
#Region " Imports "

Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Threading
Imports System.Drawing.Design
#End Region

Public Class gbDateBox

#Region " Constructors "

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        CreateDropDown()
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private tray As New ToolTip
    ''' <summary>
    ''' Set by any key down. Validating parses Text only while this is set, so text written by Value
    ''' or by the calendar is not parsed again.
    ''' </summary>
    Private ManualEdit As Boolean = False
    Public ReadOnly Property DateFormat As String
        Get
            Return Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
        End Get
    End Property
    ' Raised when the user types, empties or picks a date, so a binding on Value with
    ' OnPropertyChanged writes it back: .NET's bindings write on validation too, Mono's only on this
    ' event.
    Public Event ValueChanged As EventHandler
    Private _Val As Date? = Nothing
    Public Property Value As Date?
        Get
            Return _Val
        End Get
        Set(ByVal value As Date?)
            ' The date is kept even when it is outside MinDate..MaxDate, and only Text is blanked;
            ' no ValueChanged is raised here. For a date one day past MaxDate, Value returns that
            ' date while the box shows empty.
            _Val = value
            If Not IsNothing(value) Then
                If isValidDate(value) Then
                    Me.Text = Me.DateToMaskedText(_Val)
                Else
                    Me.Text = ""
                End If
            Else
                Me.Text = ""
            End If

        End Set
    End Property

    ''' <summary>
    ''' IsDate is always true for a DateTime argument, so the result rests on the inclusive bounds
    ''' alone, and MinDate and MaxDate themselves pass.
    ''' </summary>
    Public Function isValidDate(ByVal dt As DateTime) As Boolean
        If IsDate(dt) Then
            If (dt >= MinDate) And (dt <= MaxDate) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    Private Property PrvDate As Date

    Private WithEvents DatePick As New MonthCalendar
    Private TsHost As ToolStripControlHost
    Private TsDropDown As ToolStripDropDown

    Public Overloads Property MaxDate() As Date
        Get
            Return DatePick.MaxDate
        End Get
        Set(ByVal value As Date)
            DatePick.MaxDate = value
        End Set
    End Property
    Public Overloads Property MinDate() As Date
        Get
            Return DatePick.MinDate
        End Get
        Set(ByVal value As Date)
            DatePick.MinDate = value
        End Set
    End Property

    ''' <summary>
    ''' Preselects Value, or today when Value is empty, if that date is in range, and opens the
    ''' drop-down at the box's lower left corner. With AutoClose off, it stays open until a date is
    ''' picked or the box is validated.
    ''' </summary>
    Private Sub ShowDropDown()
        Dim loc As Point

        If Not TsDropDown Is Nothing Then
            If Not IsNothing(Me.Value) Then
                If isValidDate(Me.Value) Then DatePick.SetDate(Me.Value)
            Else
                If isValidDate(Today) Then DatePick.SetDate(Today)
            End If
            loc.X = 0
            loc.Y = Me.Height
            TsDropDown.Show(Me, loc)
            TsDropDown.AutoClose = False
        End If
    End Sub

    ''' <summary>
    ''' Runs from the constructor, where DesignMode is still false, so the drop-down is built there.
    ''' Any earlier host and drop-down are released first, so a repeated call does not leave a
    ''' second one behind.
    ''' </summary>
    Private Sub CreateDropDown()
        Dim FoundForm As Form

        'DesignMode doesn't work in constructor
        If Not Me.DesignMode Then
            FoundForm = Me.FindForm()
            'dispose old controls if present
            If Not IsNothing(TsHost) Then
                TsHost.Dispose()
                TsHost = Nothing
            End If
            If Not IsNothing(TsDropDown) Then
                TsDropDown.Close()
                TsDropDown = Nothing
            End If

            TsHost = New ToolStripControlHost(DatePick)
            ' The drop-down gives the calendar its own font (under Mono a larger one); the host
            ' follows the calendar's size, so the whole calendar shows.
            TsHost.AutoSize = True
            TsDropDown = New ToolStripDropDown
            TsDropDown.AutoClose = False
            TsDropDown.Items.Add(TsHost)
        End If
    End Sub
#Region " Control Events"
    ''' <summary>
    ''' Opening on focus shows the calendar when the user tabs in as well as on a click.
    ''' </summary>
    Private Sub gbDateBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        VerifyLib()
        If Not Me.DesignMode Then
            ShowDropDown()
        End If
    End Sub

    Private Sub gbDateBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ManualEdit = True
    End Sub

    Private Sub gbDateBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub gbDateBox_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

    End Sub

    Private Sub gbDateBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus

    End Sub

    Private Sub gbDateBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ShowDropDown()
    End Sub

    Private Function DateToMaskedText(ByRef D As Date) As String
        Dim format As String = DateFormat
        Return D.ToString(format)
    End Function

    ''' <summary>
    ''' A pick outside the range leaves Value alone but still closes the drop-down. A valid pick
    ''' also clears ManualEdit, so the next Validating does not parse the new text again.
    ''' </summary>
    Private Sub DatePick_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles DatePick.DateSelected
        If isValidDate(e.Start) Then
            Me.Value = e.Start
            ManualEdit = False
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End If
        If Not TsDropDown Is Nothing Then
            TsDropDown.Close()
        End If
    End Sub

    Private Sub gbDateBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated
        If Not TsDropDown Is Nothing Then
            TsDropDown.Close()
        End If
    End Sub

    ''' <summary>
    ''' Never cancels, so focus always leaves. Empty text gives no date and no error. Text such as
    ''' abc fails IsDate, so Text and the date are cleared and the error is shown. ValueChanged is
    ''' raised after every edited branch.
    ''' </summary>
    Private Sub gbDateBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        If ManualEdit Then
            ManualEdit = False
            If Me.Text = "" Then
                _Val = Nothing
                ErrorProvider1.Clear()
            ElseIf IsDate(Me.Text) Then
                If isValidDate(CDate(Me.Text)) Then
                    Me.Value = CDate(Me.Text)
                    ErrorProvider1.Clear()
                Else
                    _Val = Nothing
                    Me.Text = ""
                    ShowError()
                End If
            Else
                Me.Text = ""
                _Val = Nothing
                ShowError()
            End If
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' The error stays set until a later edit validates as empty or as an in-range date.
    ''' </summary>
    Private Sub ShowError()
        ErrorProvider1.SetError(Me, "Invalid Date! Please enter date in " & DateFormat & " format.")
    End Sub
#End Region

End Class
