Imports System.Windows.Forms

''' <summary>
''' Used to link forms togeather
''' </summary>
''' <remarks></remarks>
Public Class ChildLinker

    ''' <summary> Occure when the object needs to be invoked 
    ''' </summary>
    ''' <remarks></remarks>
    Public Event Invoke()

    ''' <summary> Invokes the method 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InvokeChild()
        RaiseEvent Invoke()
    End Sub


    ''' <summary> Creates a new form Linker
    ''' </summary>
    Sub New(ByRef L As gbLinker, ByRef f As Form)
        Me.ParentLinker = L
        Me.Form = f
        Me.UID = Guid.NewGuid.ToString
    End Sub

    ''' <summary> The Form
    ''' </summary>
    ''' <remarks></remarks>
    Property Form As Form

    ''' <summary> A unique ID created by the constructor
    ''' </summary>
    ''' <remarks></remarks>
    Property UID As String


    ''' <summary> The content ID is for holding a parent OBJECT's ID 
    ''' </summary>
    ''' <remarks></remarks>
    Property ContentID As Long

    ''' <summary> Reference for the master linker
    ''' </summary>
    ''' <remarks></remarks>
    Property ParentLinker As gbLinker

    Sub NotifyLinker(ByVal t As gbLinker.gbTask, Optional ByVal Tag As Object = Nothing)
        ' ParentLinker must be set. Me is passed so the coordinator knows which child sent the
        ' task.
        ParentLinker.NotifyLinker(Me, t, Tag)
    End Sub

End Class

''' <summary> The Arguments
''' </summary>
''' <remarks></remarks>
Public Class gbLinkerUpdateEvent
    Inherits EventArgs

    Property Child As ChildLinker
    Public TaskPerform As gbLinker.gbTask
    Property Tag As Object

End Class

''' <summary> Messages are used for communicating updates to users
''' </summary>
''' <remarks></remarks>
Public Class Message

    ''' <summary> The status of the message to wether is was delivered or not 
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum DeliveryStatusEnum
        ''' <summary>
        ''' Send is the default value, so a new message reports Send before any attempt.
        ''' </summary>
        [Send]
        Failed
    End Enum

    ''' <summary> The ID of the Message
    ''' </summary>
    ''' <remarks></remarks>
    Property ID As Integer

    ''' <summary>  Allows the message template to be configured and set
    ''' </summary>
    ''' <remarks></remarks>
    Property Template As New SmsTemplate

    ''' <summary>  Sets or returned the ID of the receipint as per the database
    ''' </summary>
    ''' <remarks></remarks>
    Property Receipent As String

    ''' <summary> The time that the message is to be sent
    ''' </summary>
    ''' <remarks></remarks>
    Property TimeStamp As DateTime

    ''' <summary> Holds the server response
    ''' </summary>
    ''' <remarks></remarks>
    Property ServerResponse As String

    ''' <summary> Indicates if the message was deliverd or failed
    ''' </summary>
    ''' <remarks></remarks>
    Property Status As DeliveryStatusEnum

    ''' <summary> Returns the message text that was dispatched 
    ''' </summary>
    ''' <remarks></remarks>
    Public Function TextMessage() As String
        ' If Template is Nothing and there are fields, Replace throws.
        Dim r As String = Me.Template.Template

        For Each F As DataField In Me.Template.Fields
            ' Fields are replaced in list order, so a value containing "{X}" can still be replaced
            ' by a later field X. Placeholders with no matching field stay in the text. Example:
            ' "Hi {Name}" with Name=Ann gives "Hi Ann".
            r = r.Replace("{" & F.Name & "}", F.Value)
        Next
        Return r
    End Function

End Class


''' <summary> Used for configuring the Sms system
''' </summary>
''' <remarks></remarks>
Public Class SmsConnection

    Sub New()
    End Sub

    ''' <summary> >The URL used to bind to the SMS gateway 
    ''' </summary>
    ''' <remarks></remarks>
    Property BaseUrl As String

    ''' <summary> Stores the optional paraters that can be set while connecting to the gateway
    ''' </summary>
    ''' <remarks></remarks>
    Property Parameters As New List(Of ConnectionParameter)

    Function ConnectionString(ByVal m As Message) As String
        ' "?" is added even when Parameters is empty, giving BaseUrl followed by "?".
        Dim r As String = Me.BaseUrl & "?"

        For Each p As ConnectionParameter In Parameters
            Select Case p.ParameterType
                ' Username, Password and Other are handled alike: their fixed Value is sent as
                ' configured.
                Case ConnectionParameter.ParamterTypeEnum.Other, ConnectionParameter.ParamterTypeEnum.Password, ConnectionParameter.ParamterTypeEnum.Username
                    ' Each value is URL-encoded and each pair is followed by "&&", so the result
                    ' always ends with it. Example: base "gw", user=a, to=123 gives
                    ' "gw?user=a&&to=123&&".
                    r &= p.Name & "=" & Uri.EscapeDataString(If(p.Value, "")) & "&&"
                Case ConnectionParameter.ParamterTypeEnum.Receipent
                    ' The recipient also comes from the message, not from this parameter's Value.
                    r &= p.Name & "=" & Uri.EscapeDataString(If(m.Receipent, "")) & "&&"
                Case ConnectionParameter.ParamterTypeEnum.Message
                    ' The parameter's own Value is not read here. The text comes from the rendered
                    ' template of the message being sent.
                    r &= p.Name & "=" & Uri.EscapeDataString(If(m.TextMessage, "")) & "&&"
            End Select
        Next
        Return r
    End Function

    ''' <summary> Sets the receipint of the messages
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property Receipent As String

        Set(value As String)
            ' Only the first Receipent parameter is set. If there is none, indexing the empty list
            ' throws ArgumentOutOfRangeException.
            Dim param As ConnectionParameter = (From p As ConnectionParameter In Parameters Where p.ParameterType = ConnectionParameter.ParamterTypeEnum.Receipent).ToList()(0)
            param.Value = value
        End Set

    End Property

    ''' <summary> When allowing to explicitly set the message
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property Message As String

        Set(value As String)
            ' Only the first Message parameter is set, and it throws if there is none.
            Dim param As ConnectionParameter = (From p As ConnectionParameter In Parameters Where p.ParameterType = ConnectionParameter.ParamterTypeEnum.Message).ToList()(0)
            param.Value = value
        End Set

    End Property

End Class

''' <summary> Parameters that can be set in the gateway
''' </summary>
''' <remarks></remarks>
Public Class ConnectionParameter

    Public Enum ParamterTypeEnum
        ''' <summary> Please specify the username of the account 
        ''' </summary>
        Username
        ''' <summary>
        ''' Username is the default value, so a new parameter is treated as Username.
        ''' </summary>
        Password
        ''' <summary> Receipent
        ''' </summary>
        ''' <remarks></remarks>
        Receipent
        ''' <summary> Main message
        ''' </summary>
        ''' <remarks></remarks>
        Message
        Other
    End Enum

    Property Name As String
    Property Value As String
    Property ParameterType As ParamterTypeEnum

End Class

''' <summary> Handles the sending of messages
''' </summary>
''' <remarks></remarks>
Public Class SmsSender

    Private Property MessageLog As New List(Of Message)
    Property Connection As New SmsConnection

    Sub Send(ByVal M As Message)
        ' The message is logged before sending, so failed sends are in the log too.
        Me.MessageLog.Add(M)

        ' One new foreground thread per message. Send returns at once, and sends may finish in any
        ' order.
        Dim t As New System.Threading.Thread(AddressOf SendInBackGround)
        t.Start(M)
    End Sub

    Private Sub SendInBackGround(ByVal M As Message)
        Try
            ' The URL is built on the worker thread, so it uses the connection and message values
            ' as they are when the thread runs.
            Dim RESTful As System.Net.HttpWebRequest = System.Net.WebRequest.Create(Connection.ConnectionString(M))
            RESTful.KeepAlive = False
            Using RESTfulResponse As System.Net.HttpWebResponse = RESTful.GetResponse
                Dim responseStream As System.IO.Stream = RESTfulResponse.GetResponseStream()
                Dim responseStreamReader As New System.IO.StreamReader(responseStream)
                SetGlobalMessage(responseStreamReader.ReadToEnd())
            End Using
        Catch ex As Exception
            ' GetResponse throws WebException on an HTTP error status, so gateway rejections also
            ' end up here.
            manager.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub

End Class

''' <summary> A template is used to render a message
''' </summary>
''' <remarks></remarks>
Public Class SmsTemplate

    ''' <summary> Each template for each message must have a unique ID
    ''' </summary>
    ''' <remarks></remarks>
    Property ID As Integer

    ''' <summary> This string contains the format of the message
    ''' </summary>
    ''' <remarks></remarks>
    Property Template As String

    ''' <summary> Returns a field based on the name supplied 
    ''' </summary>
    Function Field(ByVal fName As String) As DataField
        ' Returns the first field with this name and throws if no field matches.
        Dim Found As DataField = (From p As DataField In Me.Fields Where p.Name = fName).ToList()(0)
        Return Found
    End Function

    ''' <summary> Each field represents a value that has already been setup by the message sender
    ''' </summary>
    ''' <remarks></remarks>
    Property Fields As New List(Of DataField)

End Class

''' <summary> A data field is a variable in the message
''' </summary>
''' <remarks></remarks>
Public Class DataField

    ''' <summary> The unique name of the field
    ''' </summary>
    ''' <remarks></remarks>
    Property Name As String

    ''' <summary> Hold the value of the field
    ''' </summary>
    ''' <remarks></remarks>
    Property Value As String

End Class
