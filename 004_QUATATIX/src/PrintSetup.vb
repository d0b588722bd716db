''' <summary>
''' Print settings: a logo file path and whether to print the form after saving.
''' </summary>
Public Class PrintSetup
    Property Id As Integer
    Property LogoPath As String
    Property PrintMsrFormAfterSave As Boolean
End Class
