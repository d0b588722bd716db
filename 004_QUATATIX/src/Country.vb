' Defines a country id-and-title record and a BindingList collection of them.
Imports System.ComponentModel

Public Class Country
    Public Property Id As Integer
    Public Property Title As String
End Class
Public Class CountryBL
    Inherits BindingList(Of Country)
End Class
