' Data record for one bookmark: target form and method, form kind, follow-up class and method,
' shortcut keys and arguments.
Imports System.Windows.Forms
Imports QUATATIX.modBookmark

Public Class Bookmark
    ''' <summary>
    ''' AddBookmark sets this to the current bookmark count plus one before saving.
    ''' </summary>
    Public Property Order As Integer
    Public Property UID As String
    Public Property Title As String
    Public Property Form As String
    Public Property Method As String
    Public Property FormType As FormTypeEnum
    Public Property AfterCallClass As String
    Public Property AfterCallMethod As String
    Public Property ShortcutKeys As Keys
    Public ARG() As String

End Class
