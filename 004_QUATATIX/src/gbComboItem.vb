''' <summary>
''' Builds combo-box name/value pairs from a string of the form "Name|Value;Name|Value". Optional
''' sentinel entries can be placed before the parsed ones.
''' </summary>
Public Class gbComboItem
    Property ItemName As String
    Property ItemValue As Integer

    Public Sub New(Name As String, Value As Integer)
        ItemName = Name
        ItemValue = Value
    End Sub
End Class

Public Class gbComboItems
    Inherits ComponentModel.BindingList(Of gbComboItem)

    ''' <summary>
    ''' Sentinels come first in this order: Any (-1), Not Applicable (-2), Not Allocated (0). For
    ''' example, "Red|1;Blue|2" with RequiredAny gives Any/-1, Red/1, Blue/2.
    ''' </summary>
    Public Sub New(ItemsString As String, Optional RequiredAny As Boolean = False, Optional RequiredNA As Boolean = False, Optional NotAllocated As Boolean = False)

        Dim itemStrings() = ItemsString.Split(CChar(";"))

        If RequiredAny = True Then
            Dim Item As New gbComboItem("Any", -1)
            Me.Items.Add(Item)
        End If
        If RequiredNA = True Then
            Dim Item As New gbComboItem("Not Applicable", -2)
            Me.Items.Add(Item)
        End If
        If NotAllocated = True Then
            Dim Item As New gbComboItem("Not Allocated", 0)
            Me.Items.Add(Item)
        End If

        ' Every segment needs a "|" and an integer value. An empty string or a trailing ";" leaves
        ' a segment without "|", so Itempara(1) throws.
        For Each itemString In itemStrings
            Dim Itempara() = itemString.Split(CChar("|"))
            Dim item As New gbComboItem(Itempara(0), CInt(Itempara(1)))
            Me.Items.Add(item)
        Next
    End Sub
End Class
