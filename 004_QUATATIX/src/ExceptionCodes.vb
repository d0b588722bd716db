Public Module ExceptionCodes
    ''' <summary>
    ''' Codes are plain Integer constants; give each new one a distinct value.
    ''' </summary>
    Structure CompanyExceptions
        ''' <summary>
        ''' raised this exception when trying to save unsaved new company in Database
        ''' </summary>
        ''' <remarks></remarks>
        Public Const NEWCOMPANY As Integer = 10001
    End Structure

End Module
