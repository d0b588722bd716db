' Provides a reflection-based edit transaction for derived classes through IEditableObject.
' BeginEdit snapshots the values of public instance properties that have a setter. CancelEdit
' writes those values back. EndEdit keeps the current values. All three share the props table,
' which exists only while an edit is open.
Imports System.Reflection
Public MustInherit Class ObjectBase
    Implements ComponentModel.IEditableObject

    Sub BeginEdit() Implements ComponentModel.IEditableObject.BeginEdit
        Dim oProp() As System.Reflection.PropertyInfo
        Dim i As Integer
        Dim oValue As Object

        ' A snapshot already exists, so a repeated BeginEdit keeps the values from the first call
        ' rather than overwriting them.
        If Not Props Is Nothing Then Exit Sub
        oProp = Me.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public)
        Props = New Hashtable(oProp.Length - 1)
        For i = 0 To oProp.Length - 1
            ' Only properties with a public setter are recorded, because only those can be
            ' restored by CancelEdit.
            If Not oProp(i).GetSetMethod Is Nothing Then
                oValue = oProp(i).GetValue(Me, Nothing)
                Props.Add(oProp(i).Name, oValue)
            End If
        Next
    End Sub
    Sub CancelEdit() Implements ComponentModel.IEditableObject.CancelEdit
        Dim oProp() As System.Reflection.PropertyInfo
        Dim i As Integer
        Dim oValue As Object

        If Props Is Nothing Then Exit Sub
        oProp = Me.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public)
        For i = 0 To oProp.Length - 1
            If Not oProp(i).GetSetMethod Is Nothing Then
                oValue = Props(oProp(i).Name)
                ' Each setter receives the value saved under its property name, so properties
                ' changed since BeginEdit are rolled back.
                oProp(i).SetValue(Me, oValue, Nothing)
            End If
        Next

        ' Clearing the snapshot ends the edit, so a later BeginEdit takes a fresh one.
        Props = Nothing

    End Sub

    Sub EndEdit() Implements ComponentModel.IEditableObject.EndEdit
        ' Dropping the snapshot commits the edits: the property values stay as they are and a
        ' later CancelEdit does nothing.
        Props = Nothing
    End Sub

    ''' <summary>
    ''' Holds property values keyed by property name while an edit is open, and is Nothing
    ''' otherwise. It is reached through the Props spelling above, since Visual Basic names are not
    ''' case-sensitive.
    ''' </summary>
    Private props As Hashtable = Nothing
End Class
