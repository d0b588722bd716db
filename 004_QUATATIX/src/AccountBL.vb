''' <summary>
''' Bindable list of account objects that raises change notifications for data binding.
''' </summary>
Public Class AccountBL
    Inherits ComponentModel.BindingList(Of account)
End Class
