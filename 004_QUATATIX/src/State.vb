''' <summary>
''' A plain data holder: a state with its own id, cnt_id and title.
''' </summary>
Public Class State
    Public Property id As Integer
    Public Property cnt_id As Integer
    Public Property title As String
End Class
Public Class StateBL
    Inherits System.ComponentModel.BindingList(Of State)

End Class
