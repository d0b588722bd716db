''' <summary>
''' Holds an SMS gateway's settings: a base URL, API parameters each tagged with a ParameterEnum
''' role, and named message channels that carry a draft text and a field list.
''' </summary>
Public Class SMSProvider
    Public Property BaseURl As String
    ''' <summary>
    ''' These lists have no initializer, so they stay Nothing until assigned.
    ''' </summary>
    Public Parameters As List(Of ApiParameter)
    Public Channels As List(Of MessageChannel)
    Public Function SendMessage(Channel As MessageChannel, Receipents As String) As String

    End Function
    Public Structure ApiParameter
        Public Property Parameter As String
        Public Property Value As String
        Public Property ParameterType As ParameterEnum
    End Structure
    Public Structure MessageChannel
        Public Property Name As String
        Public Property Draft As String
        Public Property Fields As List(Of String)
    End Structure
    ''' <summary>
    ''' The members start at 1, so a default ParameterType value of 0 matches no named member.
    ''' </summary>
    Public Enum ParameterEnum
        Username = 1
        Password = 2
        Recipients = 3
        Sender = 4
        Message = 5
        Other = 6
    End Enum
End Class
