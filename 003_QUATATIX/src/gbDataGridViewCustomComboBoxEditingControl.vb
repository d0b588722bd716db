' Adapts a custom combo box so a DataGridView can host it as a cell editor. The grid assigns the
' hosting grid, row index and changed flag through the interface properties, and the control keeps
' them in private fields. Values enter through SelectedValue, but the grid reads the result back
' as the displayed Text. Every text change sets the changed flag, tells the grid the current cell
' is dirty and then runs the base selected-value-changed handling.
Imports System.ComponentModel
Imports System.Windows.Forms
Public Class gbDataGridViewCustomComboBoxEditingControl
    Inherits gbComboBox
    Implements IDataGridViewEditingControl
    ''' <summary>
    ''' Grid that hosts this control. It stays Nothing until the grid assigns it, and the
    ''' TextChanged handler skips the dirty notification while it is Nothing.
    ''' </summary>
    Private dataGridViewControl As DataGridView
    ''' <summary>
    ''' Set to True by every text change. The grid reads and resets it through
    ''' EditingControlValueChanged.
    ''' </summary>
    Private valueIsChanged As Boolean = False
    ''' <summary>
    ''' Kept only for the grid to read back; nothing in this class uses it.
    ''' </summary>
    Private rowIndexNum As Integer
    ' Implements the IDataGridViewEditingControl.EditingControlDataGridView property.
    <Browsable(False)> Public Property EditingControlDataGridView() As DataGridView Implements _
                IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    ' Implements the IDataGridViewEditingControl.EditingControlFormattedValue property.
    <Browsable(False)> Public Property EditingControlFormattedValue() As Object Implements _
            IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' Returns SelectedValue, while GetEditingControlFormattedValue returns Text. The two
            ' differ whenever an item's display text is not its value.
            Return Me.SelectedValue
        End Get
        Set(ByVal value As Object)
            ' If assigning SelectedValue changes the shown text, the TextChanged handler below
            ' also sets the changed flag.
            Me.SelectedValue = value
        End Set
    End Property

  
    ' Implements the IDataGridViewEditingControl.EditingControlValueChanged property.
    <Browsable(False)> Public Property EditingControlValueChanged() As Boolean Implements _
            IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    ' Implements the IDataGridViewEditingControl.EditingControlWantsInputKey method.
    Public Overloads Function EditingControlWantsInputKey( _
                ByVal keyData As Keys, ByVal dataGridViewWantsInputKey As Boolean) _
            As Boolean Implements  _
                IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Returning False for every key leaves the grid to process it, so keys such as arrows and
        ' Tab move between cells instead of working inside the list.
        Return False
    End Function

    ' Implements the IDataGridViewEditingControl.EditingPanelCursor property.
    <Browsable(False)> _
    Public ReadOnly Property EditingPanelCursor() As Cursor Implements _
            IDataGridViewEditingControl.EditingPanelCursor
        Get
            ' The grid's editing panel shows the same cursor as the combo box.
            Return MyBase.Cursor
        End Get
    End Property

    ' Implements the IDataGridViewEditingControl.GetEditingControlFormattedValue method.
    Public Function GetEditingControlFormattedValue( _
            ByVal context As DataGridViewDataErrorContexts) _
            As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' The context is ignored. Display, parsing and commit all receive the current text, never
        ' SelectedValue.
        Return Text
    End Function

    ' Implements the IDataGridViewEditingControl.ApplyCellStyleToEditingControl method.
    Public Sub ApplyCellStyleToEditingControl( _
            ByVal dataGridViewCellStyle As DataGridViewCellStyle) _
            Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl

    End Sub

    ' Implements the IDataGridViewEditingControl.PrepareEditingControlForEdit method.
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) _
            Implements IDataGridViewEditingControl.PrepareEditingControlForEdit


    End Sub

    ' Implements the IDataGridViewEditingControl.EditingControlRowIndex property.
    Public Property EditingControlRowIndex() As Integer Implements _
            IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    ' Implements the IDataGridViewEditingControl.RepositionEditingControlOnValueChange property.
    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements _
            IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' False means the grid leaves the control's position and size unchanged when its value
            ' changes.
            Return False
        End Get
    End Property

  
    Private Sub gbDataGridViewCustomComboBoxEditingControl_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
      
    End Sub

    Private Sub gbDataGridViewCustomComboBoxEditingControl_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        
    End Sub

    Private Sub gbDataGridViewCustomComboBoxEditingControl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
       
    End Sub

    Private Sub gbDataGridViewCustomComboBoxEditingControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
      
    End Sub

    Private Sub gbDataGridViewCustomComboBoxEditingControl_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged
        ' The flag is set before the notification, so it already reads True if the grid queries it
        ' during NotifyCurrentCellDirty.
        valueIsChanged = True
        ' This marks the cell as edited so the grid commits it. Mono sets the grid only after the
        ' cell has filled in the control, so text set before that marks nothing.
        If EditingControlDataGridView IsNot Nothing Then EditingControlDataGridView.NotifyCurrentCellDirty(True)
        ' Runs on every text change, including typed text that matches no item, so the base
        ' selected-value-changed handling runs more often than a list selection alone would cause.
        MyBase.OnSelectedValueChanged(e)
    End Sub
End Class
