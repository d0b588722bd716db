''' <summary>
''' Carries the outcome of a database call as a flag, a number and a message.
''' </summary>
Public Class dbError


    Public HasError As Boolean = False
    Public ErrorNumber As String
    Public ErrorMessage As String
End Class
