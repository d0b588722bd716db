Imports System.ComponentModel
Imports System.Windows.Forms
''' <summary>
''' Grid column whose cells are edited with gbDataGridViewCustomComboBoxEditingControl. The cell
''' keeps the entry's text, so with the DropDown style a value typed outside the list is kept.
''' </summary>
Public Class gbDataGridViewCustomComboBoxColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New gbDataGridViewCustomComboBoxCell())
    End Sub

    ''' <summary>
    ''' Style given to the editing control each time a cell of this column is edited.
    ''' </summary>
    Public Property DropDownStyle As ComboBoxStyle = ComboBoxStyle.DropDownList

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overrides Property CellTemplate As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(value As DataGridViewCell)
            If value IsNot Nothing AndAlso Not TypeOf value Is gbDataGridViewCustomComboBoxCell Then
                Throw New InvalidCastException("The cell template must be a gbDataGridViewCustomComboBoxCell.")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

    Public Overrides Function Clone() As Object
        Dim col As gbDataGridViewCustomComboBoxColumn = DirectCast(MyBase.Clone(), gbDataGridViewCustomComboBoxColumn)
        col.DropDownStyle = DropDownStyle
        Return col
    End Function
End Class

''' <summary>
''' Text cell of a gbDataGridViewCustomComboBoxColumn: it shows its value as text and hands it to
''' the editing control as the control's Text.
''' </summary>
Public Class gbDataGridViewCustomComboBoxCell
    Inherits DataGridViewTextBoxCell

    Public Overrides ReadOnly Property EditType As Type
        Get
            Return GetType(gbDataGridViewCustomComboBoxEditingControl)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType As Type
        Get
            Return GetType(String)
        End Get
    End Property

    Private Shared ReadOnly isMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

    ''' <summary>
    ''' On .NET the text cell's own set-up adds the control to the grid's editing panel and leaves
    ''' a control that is not a TextBox alone. Mono's puts its own text box in place of the grid's
    ''' editing control, so there it is skipped.
    ''' </summary>
    Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
        If Not isMono Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim ctl As gbDataGridViewCustomComboBoxEditingControl = TryCast(DataGridView.EditingControl, gbDataGridViewCustomComboBoxEditingControl)
        If ctl Is Nothing Then Exit Sub
        Dim col As gbDataGridViewCustomComboBoxColumn = TryCast(OwningColumn, gbDataGridViewCustomComboBoxColumn)
        If col IsNot Nothing Then ctl.DropDownStyle = col.DropDownStyle
        ctl.Text = Convert.ToString(initialFormattedValue)
    End Sub
End Class
