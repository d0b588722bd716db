Imports System.ComponentModel
''' <summary>
''' Combo box that highlights its caption label while focused, takes DefaultValue when it is
''' entered or left with nothing chosen, and reports the end of its list.
''' </summary>
Public Class gbComboBox

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Form Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    ''' <summary>
    ''' A grid creates the editing control subclass through this constructor, before it has set
    ''' the control's grid, so nothing here may change Text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler DataBindings.CollectionChanged, AddressOf gbDgvCombo.DataBindings_CollectionChanged

    End Sub

    ''' <summary>
    ''' The entry that stands for the end of the list. manager.SetDataSource puts it in the box
    ''' when its caller asks for it.
    ''' </summary>
    Public Const EndOfListText As String = "-End Of List"

    ''' <summary>
    ''' Raised when Enter is pressed on the end-of-list entry (see isEndOfList).
    ''' </summary>
    Public Event EndOfList()

    ''' <summary>
    ''' When True, the box shows EndOfListText on entry if nothing is chosen, so Enter alone ends
    ''' the list.
    ''' </summary>
    Public Property EndOFListRequired As Boolean = False

    ''' <summary>
    ''' Value (by ValueMember) chosen when the box is entered or left with no item chosen. A value
    ''' that is not in the list chooses nothing.
    ''' </summary>
    Public Property DefaultValue As Long

    ''' <summary>
    ''' May be Nothing, in which case no label is recoloured.
    ''' </summary>
    Public Property MyLabel As Label
    Dim lblPrvForeColor As Color
    ''' <summary>
    ''' Set once the box has shown EndOfListText, so the entry stays on offer when a binding
    ''' later empties the box.
    ''' </summary>
    Dim isEndOfListOffered As Boolean = False

    ''' <summary>
    ''' True while the box stands on the end-of-list entry: it shows EndOfListText, or it is empty
    ''' with nothing chosen while the entry is required or was offered.
    ''' </summary>
    Private ReadOnly Property isEndOfList As Boolean
        Get
            If String.Equals(Trim(Text), EndOfListText, StringComparison.OrdinalIgnoreCase) Then Return True
            Return (EndOFListRequired OrElse isEndOfListOffered) AndAlso SelectedIndex = -1 AndAlso Text = ""
        End Get
    End Property

    ''' <summary>
    ''' Picks the first item whose value equals DefaultValue, only when a bound list is loaded,
    ''' nothing is chosen and the box is not on the end-of-list entry.
    ''' </summary>
    Private Sub SelectDefaultValue()
        If SelectedIndex <> -1 OrElse IsNothing(DataSource) OrElse String.IsNullOrEmpty(ValueMember) Then Exit Sub
        If isEndOfList Then Exit Sub
        For n As Integer = 0 To Items.Count - 1
            Dim v As Object = FilterItemOnProperty(Items(n), ValueMember)
            If Not IsDBNull(v) AndAlso IsNumeric(v) AndAlso CDec(v) = DefaultValue Then
                SelectedIndex = n
                Exit For
            End If
        Next
    End Sub

    Private Sub gbComboBox_GotFocus(sender As Object, e As EventArgs) Handles MyBase.GotFocus
        If Not IsNothing(MyLabel) Then
            lblPrvForeColor = MyLabel.ForeColor
            MyLabel.ForeColor = HighlightLabelForeColor
        End If
        If (EndOFListRequired OrElse isEndOfListOffered) AndAlso SelectedIndex = -1 AndAlso Text = "" AndAlso DropDownStyle <> ComboBoxStyle.DropDownList Then
            Text = EndOfListText
            SelectAll()
        Else
            SelectDefaultValue()
        End If
    End Sub

    Private Sub gbComboBox_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus
        If Not IsNothing(MyLabel) Then
            MyLabel.ForeColor = lblPrvForeColor
        End If
    End Sub

    Private Sub gbComboBox_TextChanged(sender As Object, e As EventArgs) Handles MyBase.TextChanged
        If Text = EndOfListText Then isEndOfListOffered = True
    End Sub

    Private Sub gbComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter AndAlso isEndOfList Then
            e.Handled = True
            e.SuppressKeyPress = True
            RaiseEvent EndOfList()
        End If
    End Sub

    ''' <summary>
    ''' Chooses the item whose ValueMember value equals the value given. Numbers are compared by
    ''' value (a list of Int64 ids against an Integer property, an enum against its number), as
    ''' the list controls of .NET do; Mono compares them as objects and chooses nothing.
    ''' </summary>
    <Bindable(True)>
    Public Shadows Property SelectedValue As Object
        Get
            Return MyBase.SelectedValue
        End Get
        Set(value As Object)
            If Not IsNothing(value) AndAlso Not IsDBNull(value) AndAlso IsNumeric(value) AndAlso Not String.IsNullOrEmpty(ValueMember) Then
                For n As Integer = 0 To Items.Count - 1
                    Dim v As Object = FilterItemOnProperty(Items(n), ValueMember)
                    If Not IsDBNull(v) AndAlso IsNumeric(v) AndAlso CDec(v) = CDec(value) Then
                        SelectedIndex = n
                        Exit Property
                    End If
                Next
            End If
            MyBase.SelectedValue = value
        End Set
    End Property

    ''' <summary>
    ''' Runs before the Validating handlers and the bindings, so both see the default item.
    ''' </summary>
    Protected Overrides Sub OnValidating(e As CancelEventArgs)
        SelectDefaultValue()
        MyBase.OnValidating(e)
    End Sub
End Class
