''' <summary>
''' Plain data holder for a tax class with no behaviour of its own.
''' </summary>
Public Class TaxClass

    Public Property id As Integer
    Public Property title As String
    Public Property isDefault As Integer 'yes/No value

End Class
