Imports System.ComponentModel
''' <summary>
''' Text box that looks up a record. Typing filters the rows of DataSource on the active search
''' column (see gbDgvComboColumn.SearchMethodEmum) and shows them in a drop-down grid (Records).
''' Enter, a click on a row or leaving the box picks the current row, which becomes SelectedItem
''' and raises DataRowSelected. Text that matches no row is replaced by the picked row's text
''' again.
''' </summary>
Public Class gbDgvCombo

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

        'Add any initialization after the InitializeComponent() call
        SetupRecords()
        AddHandler DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
    End Sub

#End Region

    ''' <summary>
    ''' A binding on Value writes the picked id in the bound property's number type (an Int64 id
    ''' to an Integer property), as the bindings of .NET convert it; Mono's leave the property
    ''' unset. gbComboBox's bindings on SelectedValue take it too.
    ''' </summary>
    Friend Shared Sub DataBindings_CollectionChanged(sender As Object, e As CollectionChangeEventArgs)
        Dim b As Binding = TryCast(e.Element, Binding)
        If e.Action = CollectionChangeAction.Add AndAlso b IsNot Nothing Then AddHandler b.Parse, AddressOf ParseValue
    End Sub

    Private Shared Sub ParseValue(sender As Object, e As ConvertEventArgs)
        If e.Value Is Nothing OrElse IsDBNull(e.Value) OrElse e.DesiredType Is Nothing Then Exit Sub
        Dim t As Type = If(Nullable.GetUnderlyingType(e.DesiredType), e.DesiredType)
        If t.IsPrimitive AndAlso TypeOf e.Value Is IConvertible Then e.Value = Convert.ChangeType(e.Value, t)
    End Sub

    ''' <summary>
    ''' Raised when the user picks a row, with that row. Setting Value or SelectedItem from code
    ''' does not raise it.
    ''' </summary>
    Public Event DataRowSelected(r As DataRowView)
    ''' <summary>
    ''' Raised when Enter is pressed in the empty box while EndOFListRequired is set and the list
    ''' is closed.
    ''' </summary>
    Public Event EndOfList()
    ''' <summary>
    ''' The Records grid's CellFormatting.
    ''' </summary>
    Public Event CellFormating(sender As Object, e As DataGridViewCellFormattingEventArgs)
    ''' <summary>
    ''' Raised when a picked row sets Value, so a binding on Value writes it back.
    ''' </summary>
    Public Event ValueChanged As EventHandler

    Private ReadOnly _Columns As New gbDgvComboColumns
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Columns As gbDgvComboColumns
        Get
            Return _Columns
        End Get
    End Property

    Public Property DisplayMember As String
    Public Property ValueMember As String
    Public Property EndOFListRequired As Boolean = False

    Private _DataSource As Object
    Private Table As DataTable
    ''' <summary>
    ''' Unfiltered view, where SelectedItem and Value find their rows.
    ''' </summary>
    Private AllRows As DataView
    ''' <summary>
    ''' Filtered view shown by Records.
    ''' </summary>
    Private ListRows As DataView
    ''' <summary>
    ''' Row of ListRows that Enter picks. It is 0 after each filter and moves with Up and Down.
    ''' </summary>
    Private CurrentIndex As Integer = 0
    ''' <summary>
    ''' Set while the control writes Text itself, so that text is not taken as typing.
    ''' </summary>
    Private isSettingText As Boolean = False
    ''' <summary>
    ''' Set by typing and cleared when a row is picked or the text restored.
    ''' </summary>
    Private isTyped As Boolean = False

    Private WithEvents _Records As New DataGridView
    Private TsHost As ToolStripControlHost
    Private TsDropDown As ToolStripDropDown

    ''' <summary>
    ''' A DataTable, or a DataView whose table is used. Rows already loaded are replaced, the
    ''' Records columns are rebuilt from Columns, and a Value set earlier picks its row now.
    ''' </summary>
    <AttributeProvider(GetType(IListSource))>
    Public Property DataSource As Object
        Get
            Return _DataSource
        End Get
        Set(value As Object)
            _DataSource = value
            If TypeOf value Is DataView Then
                Table = DirectCast(value, DataView).Table
            Else
                Table = TryCast(value, DataTable)
            End If
            If Table Is Nothing Then
                AllRows = Nothing
                ListRows = Nothing
                _Records.DataSource = Nothing
                _SelectedItem = Nothing
            Else
                AllRows = New DataView(Table)
                ListRows = New DataView(Table)
                BuildColumns()
                _Records.DataSource = ListRows
                SelectValue(_Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The drop-down grid. The designer writes Nothing here, which keeps the control's own grid.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Records As DataGridView
        Get
            Return _Records
        End Get
        Set(value As DataGridView)
            If value Is Nothing OrElse value Is _Records Then Exit Property
            HideDropDown()
            _Records = value
            SetupRecords()
            If ListRows IsNot Nothing Then
                BuildColumns()
                _Records.DataSource = ListRows
            End If
        End Set
    End Property

    Dim _DropDownColor As Color = Color.White
    Public Property DropDownColor As Color
        Get
            Return _DropDownColor
        End Get
        Set(value As Color)
            _DropDownColor = value
            _Records.BackgroundColor = value
            _Records.DefaultCellStyle.BackColor = value
        End Set
    End Property

    Private _SelectedItem As DataRowView
    ''' <summary>
    ''' The picked row, or Nothing. Setting a row of DataSource shows it without raising
    ''' DataRowSelected; setting Nothing leaves the box as it is.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property SelectedItem As DataRowView
        Get
            Return _SelectedItem
        End Get
        Set(value As DataRowView)
            If value Is Nothing Then
                _SelectedItem = Nothing
                Exit Property
            End If
            Dim r As DataRowView = FindRowView(value.Row)
            If r IsNot Nothing Then
                _SelectedItem = r
                _Value = RowValue(r)
                ShowText(DisplayText(r))
            End If
        End Set
    End Property

    Private _Value As Object
    ''' <summary>
    ''' ValueMember of SelectedItem. Setting it picks the row with that value, matched as text so
    ''' that 5 finds an Int64 5, or empties the box when no row has it. A value set before
    ''' DataSource is kept and picks its row when the rows arrive.
    ''' </summary>
    <Bindable(True, BindingDirection.TwoWay)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Value As Object
        Get
            If _SelectedItem IsNot Nothing Then Return RowValue(_SelectedItem)
            Return _Value
        End Get
        Set(value As Object)
            _Value = value
            SelectValue(value)
        End Set
    End Property

    ''' <summary>
    ''' Makes the named column the search column, if it is in Columns with IncludeInSearch set.
    ''' The name must match in case.
    ''' </summary>
    Public Sub FilterColumn(ByVal ColumnName As String)
        Columns.SetSearchColumn(ColumnName)
        If isTyped Then ApplyFilter()
    End Sub

#Region " Rows "

    Private Function RowValue(ByVal r As DataRowView) As Object
        If String.IsNullOrEmpty(ValueMember) Then Return r
        Return r(ValueMember)
    End Function

    Private Function DisplayText(ByVal r As DataRowView) As String
        If String.IsNullOrEmpty(DisplayMember) OrElse Not Table.Columns.Contains(DisplayMember) Then Return ""
        Return Convert.ToString(r(DisplayMember))
    End Function

    Private Function FindRowView(ByVal row As DataRow) As DataRowView
        If AllRows Is Nothing Then Return Nothing
        For Each r As DataRowView In AllRows
            If r.Row Is row Then Return r
        Next
        Return Nothing
    End Function

    Private Sub SelectValue(ByVal value As Object)
        If AllRows Is Nothing Then Exit Sub
        Dim found As DataRowView = Nothing
        If Not (IsNothing(value) OrElse IsDBNull(value) OrElse String.IsNullOrEmpty(ValueMember)) Then
            For Each r As DataRowView In AllRows
                Dim v As Object = r(ValueMember)
                If Not IsDBNull(v) AndAlso v.ToString() = value.ToString() Then
                    found = r
                    Exit For
                End If
            Next
        End If
        _SelectedItem = found
        ShowText(If(found Is Nothing, "", DisplayText(found)))
        ClearFilter()
    End Sub

    ''' <summary>
    ''' Takes row r as the user's pick and raises ValueChanged and DataRowSelected.
    ''' </summary>
    Private Sub PickRow(ByVal r As DataRowView)
        r = FindRowView(r.Row)
        _SelectedItem = r
        _Value = RowValue(r)
        ShowText(DisplayText(r))
        HideDropDown()
        ClearFilter()
        RaiseEvent ValueChanged(Me, EventArgs.Empty)
        RaiseEvent DataRowSelected(r)
    End Sub

    ''' <summary>
    ''' Ends typing: picks the current row of the list, or puts back the picked row's text when
    ''' the box is empty with the list closed or no row matches.
    ''' </summary>
    Private Sub CommitTyping()
        Dim r As DataRowView = Nothing
        If ListRows IsNot Nothing AndAlso (Text <> "" OrElse DroppedDown) Then
            If CurrentIndex < ListRows.Count Then r = ListRows(CurrentIndex)
        End If
        If r Is Nothing Then
            ShowText(If(_SelectedItem Is Nothing, "", DisplayText(_SelectedItem)))
            HideDropDown()
            ClearFilter()
        Else
            PickRow(r)
        End If
    End Sub

    Private Sub ShowText(ByVal s As String)
        isSettingText = True
        Text = s
        isSettingText = False
        isTyped = False
    End Sub

#End Region

#Region " Filter "

    ''' <summary>
    ''' Filter for the typed text on the active search column (DisplayMember when Columns is
    ''' empty). A column that is not text is compared through its text, and LIKE wildcards typed
    ''' by the user are taken literally. Example: "ra" on title with StartWith gives
    ''' [title] LIKE 'ra*'.
    ''' </summary>
    Private Function RowFilterFor(ByVal typed As String) As String
        If typed = "" Then Return ""
        Dim colName As String = DisplayMember
        Dim method As gbDgvComboColumn.SearchMethodEmum = gbDgvComboColumn.SearchMethodEmum.Contains
        If Columns.Count > 0 Then
            colName = Columns.ActiveSearchColumn.ColumnName
            method = Columns.ActiveSearchColumn.SearchMethod
        End If
        If String.IsNullOrEmpty(colName) OrElse Not Table.Columns.Contains(colName) Then Return ""
        Dim dc As DataColumn = Table.Columns(colName)
        Dim field As String = "[" & dc.ColumnName & "]"
        If dc.DataType IsNot GetType(String) Then field = "Convert(" & field & ", 'System.String')"
        Select Case method
            Case gbDgvComboColumn.SearchMethodEmum.BeginWith, gbDgvComboColumn.SearchMethodEmum.StartWith,
                 gbDgvComboColumn.SearchMethodEmum.StartsWith, gbDgvComboColumn.SearchMethodEmum.strat
                Return field & " LIKE '" & EscapeSring & "*'"
            Case gbDgvComboColumn.SearchMethodEmum.Exact, gbDgvComboColumn.SearchMethodEmum.FindExact
                Return field & " = '" & typed.Replace("'", "''") & "'"
            Case Else
                Return field & " LIKE '*" & EscapeSring & "*'"
        End Select
    End Function

    Private Sub ApplyFilter()
        If ListRows Is Nothing Then Exit Sub
        ListRows.RowFilter = RowFilterFor(Text)
        CurrentIndex = 0
        ShowCurrent()
    End Sub

    Private Sub ClearFilter()
        If ListRows Is Nothing Then Exit Sub
        If ListRows.RowFilter <> "" Then ListRows.RowFilter = ""
        CurrentIndex = 0
    End Sub

#End Region

#Region " Drop-down "

    Private Sub SetupRecords()
        With _Records
            .AutoGenerateColumns = False
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .TabStop = False
            .BackgroundColor = DropDownColor
            .DefaultCellStyle.BackColor = DropDownColor
            ' Its own binding context lets the grid load its rows before it is ever shown.
            .BindingContext = New BindingContext()
            .Size = New Size(Math.Max(Width, 300), 160)
        End With
        CreateDropDown()
    End Sub

    Private Sub CreateDropDown()
        If Not IsNothing(TsHost) Then
            TsHost.Dispose()
            TsHost = Nothing
        End If
        If Not IsNothing(TsDropDown) Then
            TsDropDown.Close()
            TsDropDown.Dispose()
            TsDropDown = Nothing
        End If
        TsHost = New ToolStripControlHost(_Records)
        TsHost.AutoSize = False
        TsHost.Size = _Records.Size
        TsDropDown = New ToolStripDropDown
        TsDropDown.AutoClose = False
        TsDropDown.Items.Add(TsHost)
    End Sub

    ''' <summary>
    ''' One grid column per entry of Columns that DataSource holds, named as the entry, in the
    ''' order of DisplayIndex (ties keep the order of adding). With Columns empty every data
    ''' column is shown.
    ''' </summary>
    Private Sub BuildColumns()
        _Records.Columns.Clear()
        Dim listed As New List(Of gbDgvComboColumn)
        For Each c As gbDgvComboColumn In Columns
            If Table.Columns.Contains(c.ColumnName) Then listed.Add(c)
        Next
        If listed.Count = 0 Then
            For Each dc As DataColumn In Table.Columns
                AddGridColumn(dc.ColumnName, dc.ColumnName, dc.ColumnName, True)
            Next
            Exit Sub
        End If
        For Each c As gbDgvComboColumn In listed
            AddGridColumn(c.ColumnName, Table.Columns(c.ColumnName).ColumnName, c.HeaderText, c.Visible)
        Next
        Dim order As List(Of Integer) = Enumerable.Range(0, listed.Count).OrderBy(Function(n) listed(n).DisplayIndex).ToList()
        For d As Integer = 0 To order.Count - 1
            _Records.Columns(order(d)).DisplayIndex = d
        Next
    End Sub

    Private Sub AddGridColumn(ByVal name As String, ByVal field As String, ByVal header As String, ByVal visible As Boolean)
        Dim col As New DataGridViewTextBoxColumn
        col.Name = name
        col.DataPropertyName = field
        col.HeaderText = header
        col.Visible = visible
        _Records.Columns.Add(col)
    End Sub

    Private ReadOnly Property DroppedDown As Boolean
        Get
            Return TsDropDown IsNot Nothing AndAlso TsDropDown.Visible
        End Get
    End Property

    Private Sub ShowDropDown()
        If TsDropDown Is Nothing OrElse DesignMode OrElse Not IsHandleCreated Then Exit Sub
        If DroppedDown Then Exit Sub
        _Records.Width = Math.Max(Width, _Records.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) + SystemInformation.VerticalScrollBarWidth + 4)
        TsHost.Size = _Records.Size
        ' Offset (0, Height) puts the list directly under the box, aligned to its left edge.
        TsDropDown.Show(Me, New Point(0, Height))
        TsDropDown.AutoClose = False
        ' Mono's drop-down takes every key of the program until a menu dismisses it, which this
        ' one never is (after its form is gone the next key ends the program); the keys stay with
        ' the box, as on .NET. The property is Mono's own and missing on .NET.
        Dim KeyboardActive As Reflection.PropertyInfo = GetType(ToolStrip).GetProperty("KeyboardActive", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If KeyboardActive IsNot Nothing Then KeyboardActive.SetValue(TsDropDown, False, Nothing)
        ShowCurrent()
    End Sub

    Private Sub HideDropDown()
        If DroppedDown Then TsDropDown.Close()
    End Sub

    Private Sub MoveCurrent(ByVal delta As Integer)
        If ListRows Is Nothing OrElse ListRows.Count = 0 Then Exit Sub
        CurrentIndex = Math.Min(Math.Max(CurrentIndex + delta, 0), ListRows.Count - 1)
        ShowCurrent()
    End Sub

    ''' <summary>
    ''' Selects the current row in Records and scrolls it into view while the list is open.
    ''' </summary>
    Private Sub ShowCurrent()
        If CurrentIndex < 0 OrElse CurrentIndex >= _Records.Rows.Count Then Exit Sub
        _Records.ClearSelection()
        _Records.Rows(CurrentIndex).Selected = True
        If DroppedDown Then
            Dim first As Integer = _Records.FirstDisplayedScrollingRowIndex
            Dim shown As Integer = _Records.DisplayedRowCount(False)
            If CurrentIndex < first OrElse CurrentIndex >= first + shown Then
                _Records.FirstDisplayedScrollingRowIndex = CurrentIndex
            End If
        End If
    End Sub

#End Region

#Region " Control Events "

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        If Not isSettingText Then
            isTyped = True
            ApplyFilter()
            If Text = "" Then
                HideDropDown()
            ElseIf Focused Then
                ShowDropDown()
            End If
        End If
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' Down and Up open the list and move in it. Enter picks, or raises EndOfList (see there)
    ''' without moving on; after a pick the text box's own Enter handling moves to the next
    ''' control. Escape closes the list and puts back the picked row's text.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Down, Keys.Up
                If ListRows IsNot Nothing Then
                    If DroppedDown Then
                        MoveCurrent(If(e.KeyCode = Keys.Down, 1, -1))
                    Else
                        ShowDropDown()
                    End If
                    e.Handled = True
                End If
            Case Keys.Enter
                If Not e.Control Then
                    If Text = "" AndAlso EndOFListRequired AndAlso Not DroppedDown Then
                        e.Handled = True
                        e.SuppressKeyPress = True
                        RaiseEvent EndOfList()
                        Exit Sub
                    End If
                    If isTyped OrElse DroppedDown Then CommitTyping()
                End If
            Case Keys.Escape
                If DroppedDown OrElse isTyped Then
                    ShowText(If(_SelectedItem Is Nothing, "", DisplayText(_SelectedItem)))
                    HideDropDown()
                    ClearFilter()
                    e.Handled = True
                End If
        End Select
        MyBase.OnKeyDown(e)
    End Sub

    ''' <summary>
    ''' Leaving the box ends typing first, so Validating handlers see the picked row.
    ''' </summary>
    Protected Overrides Sub OnValidating(e As CancelEventArgs)
        If isTyped Then CommitTyping()
        MyBase.OnValidating(e)
    End Sub

    Private Sub gbDgvCombo_Validated(sender As Object, e As EventArgs) Handles Me.Validated
        HideDropDown()
    End Sub

    Private Sub _Records_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles _Records.CellClick
        If e.RowIndex < 0 OrElse ListRows Is Nothing OrElse e.RowIndex >= ListRows.Count Then Exit Sub
        CurrentIndex = e.RowIndex
        PickRow(ListRows(e.RowIndex))
        Focus()
    End Sub

    Private Sub _Records_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles _Records.CellFormatting
        RaiseEvent CellFormating(sender, e)
    End Sub

#End Region

End Class
