' Keeps a grid's column definitions in a bindable list and tracks which column is the current
' search column. Columns are added through the Add overload and looked up by name. The search
' position is an index that SetSearchColumn sets, FindNextSearchColumn advances and
' ActiveSearchColumn reads.
Imports System.ComponentModel
Public Class gbDgvComboColumns
    Inherits BindingList(Of gbDgvComboColumn)
    Private CurrentColIndex As Integer = 0
    Private _ActiveColumn As New gbDgvComboColumn()
    Protected Overrides ReadOnly Property SupportsSearchingCore() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Upper-cases both names, so "qty" finds "QTY". The first match in list order wins, and
    ''' Nothing is returned when no column matches.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ColumnName As String) As gbDgvComboColumn
        Get
            'Loop through the System collection
            '(we are inheriting from) using the
            'enumerator and search for a column
            'name match or return nothing
            For Each col As gbDgvComboColumn In Me.Items
                If col.ColumnName.ToUpper = ColumnName.ToString.ToUpper Then
                    Return col
                End If
            Next
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property ActiveSearchColumn() As gbDgvComboColumn
        Get
            Return Me(CurrentColIndex)
        End Get
    End Property

    ''' <summary>
    ''' Scans forward for the next column with IncludeInSearch set. It wraps to index 0 if the
    ''' current column is last or no later column qualifies. With four columns, current 1 and only
    ''' column 3 included, the result is 3.
    ''' </summary>
    Public Sub FindNextSearchColumn()
        If CurrentColIndex = Count - 1 Then
            CurrentColIndex = 0
        Else
            For n As Integer = CurrentColIndex + 1 To Count - 1
                If Item(n).IncludeInSearch Then
                    CurrentColIndex = n
                    Exit For
                Else
                    If n = Count - 1 Then
                        CurrentColIndex = 0
                        Exit For
                    End If
                End If
            Next
        End If


    End Sub

    Public Sub SetSearchColumn(ByVal col As String)
        For Each dgvCol As gbDgvComboColumn In Items
            ' This match is case-sensitive and also requires IncludeInSearch. When nothing
            ' qualifies, the index is unchanged.
            If dgvCol.ColumnName = col And dgvCol.IncludeInSearch Then
                CurrentColIndex = IndexOf(dgvCol)
                Exit For
            End If
        Next

    End Sub
    Public Overloads Sub Add(ColumnName As String, HeaderText As String, Visible As Boolean, IncludeInSearch As Boolean, displayIndex As Integer, Optional Search As gbDgvComboColumn.SearchMethodEmum = gbDgvComboColumn.SearchMethodEmum.Contains)
        Dim theNewCol As New gbDgvComboColumn
        theNewCol.ColumnName = ColumnName
        theNewCol.HeaderText = HeaderText
        theNewCol.Visible = Visible
        theNewCol.IncludeInSearch = IncludeInSearch
        theNewCol.DisplayIndex = displayIndex
        theNewCol.SearchMethod = Search
        MyBase.Add(theNewCol)
    End Sub
End Class
