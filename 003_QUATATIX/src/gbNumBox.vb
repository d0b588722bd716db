Imports System.ComponentModel
''' <summary>
''' Numeric text box that keeps a Decimal Value. It shows the value formatted and switches to
''' plain digits while focused.
''' </summary>
Public Class gbNumBox
    Inherits gbTextBox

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
        TextAlign = HorizontalAlignment.Right
    End Sub
    Public Property AllowNegetive As Boolean = False
    Public Property CurrencySymbol As Boolean = True
    Public Event ValueChanging(E As ValueChangeEventArguent)
    ' Raised when validation takes the typed value, so a binding on Value with OnPropertyChanged
    ' writes it back: .NET's bindings write on validation too, Mono's only on this event.
    Public Event ValueChanged As EventHandler
    Dim _value As Decimal
    <Bindable(True, BindingDirection.TwoWay)>
    Public Property Value As Decimal
        Get
            Return _value
        End Get
        Set(value As Decimal)
            Dim isChanged As Boolean = (value <> _value)
            _value = value
            ' Formatting uses DecimalPlaces. FormatCurrency takes its symbol and grouping from
            ' the current culture.
            If CurrencySymbol = False Then
                MyBase.Text = FormatNumber(value, DecimalPlaces)
            Else
                MyBase.Text = FormatCurrency(value, DecimalPlaces)
            End If
            If isChanged Then
                RaiseEvent ValueChanging(New ValueChangeEventArguent(value, False))
            End If

        End Set
    End Property
    Public Property DecimalPlaces As Integer
    Public Property Maximum As Decimal

    Private Sub gbNumBox_GotFocus(sender As Object, e As EventArgs) Handles MyBase.GotFocus
        VerifyLib()
        ' Shows the bare number without symbol or grouping so it can be edited, then selects
        ' it all.
        MyBase.Text = Value
        Me.Select(0, Text.Length)
    End Sub

    ''' <summary>
    ''' Both minus keys are checked against AllowNegetive. Letters and other keys are not
    ''' blocked here; Validating turns non-numeric text into 0.
    ''' </summary>
    Private Sub gbNumBox_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.OemPeriod
                Exit Sub
            Case Keys.D0 To (Keys.D9)
                Exit Sub
            Case Keys.NumPad0 To (Keys.NumPad9)
                Exit Sub
            Case Keys.Subtract, Keys.OemMinus
                If AllowNegetive = False Then
                    e.Handled = True
                    e.SuppressKeyPress = True
                End If
            Case (Keys.Decimal)
        End Select
    End Sub

    Private Sub gbNumBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' Swallows the Enter character so it never reaches the text, even when AutoTab is
            ' off.
            e.Handled = True
        End If
    End Sub
    Private Sub gbNumBox_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus

    End Sub


    ''' <summary>
    ''' Re-parses the text and sets Value, which reformats it. The event is raised with
    ''' ChangeByUser True on every validation, even when the value is unchanged.
    ''' </summary>
    Private Sub gbNumBox_Validating(sender As Object, e As CancelEventArgs) Handles MyBase.Validating
        If IsNumeric(MyBase.Text) Then
            Value = CDec(MyBase.Text)
        Else
            Value = 0
        End If
        RaiseEvent ValueChanging(New ValueChangeEventArguent(Value, True))
        RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub
End Class
''' <summary>
''' ChangeByUser is True only when raised from Validating.
''' </summary>
Public Class ValueChangeEventArguent
    Inherits EventArgs
    Public Property Value As Decimal
    Public Property ChangeByUser As Boolean
    Public Sub New(Val As Decimal, B As Boolean)
        Value = Val
        ChangeByUser = B
    End Sub
End Class
