''' <summary>
''' A price list line, holding an item, its price and a default discount, plus the two IDs.
''' </summary>
Public Class PriceListItem

    Public Property id As Integer
    Public Property PL_Id As Integer
    Public Property ItemId As Integer
    Public Property Price As Double
    Public Property DefaultDis As Double
End Class
Public Class PriceListItems
    Inherits System.ComponentModel.BindingList(Of PriceListItem)
End Class
