''' <summary>
''' City record linked to its state through State_ID, plus a bindable list.
''' </summary>
Public Class City
    Property ID As Integer
    Property State_ID As Integer
    Property Title As String

End Class

Public Class CityBL
    Inherits ComponentModel.BindingList(Of City)
End Class
