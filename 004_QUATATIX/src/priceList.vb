''' <summary>
''' A price list header with a date range, remark, status and its item lines.
''' </summary>
Public Class PriceList
    Public Property id As Integer
    Public Property title As String
    Public Property StartDate As DateTime
    Public Property EndDate As DateTime
    Public Property remark As String
    Public Property status As String
    ''' <summary>
    ''' Initialized with New, so each price list starts with its own empty item list.
    ''' </summary>
    Public Property PlChilds As New PriceListItems
End Class
Public Class priceListBL
    Inherits System.ComponentModel.BindingList(Of PriceList)

End Class
