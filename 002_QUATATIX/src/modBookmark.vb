''' <summary>
''' Shared bookmark version constant and the Dialog or MdiChild form kinds.
''' </summary>
Public Module modBookmark
    Public Const BookmarkVersion As String = "1.0"

    Public Enum FormTypeEnum
        Dialog
        MdiChild
    End Enum

End Module
