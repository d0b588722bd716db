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

    ''' <summary>
    ''' What a select returns; callers such as CompanySelect's test for 1 read OK.
    ''' </summary>
    Structure ErrorCodes
        Public Const OK As Integer = 1
        Public Const RecordNotFound As Integer = 2
    End Structure

    ''' <summary>
    ''' The codes FinancialYear.Validate throws in HResult: the start, the end, their order.
    ''' </summary>
    Enum gbError
        FyPeriodShortYears = 1
        FyPeriodMoreThan14Months = 2
        FyPeriodLessThenOneYear = 3
    End Enum

End Module
