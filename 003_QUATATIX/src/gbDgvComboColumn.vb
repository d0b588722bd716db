''' <summary>
''' Describes one column of a gbDgvCombo list: the data column it shows, its header, whether it is
''' shown and searched, and how typed text is matched against it.
''' </summary>
Public Class gbDgvComboColumn
    ''' <summary>
    ''' How typed text filters the list on the search column. Saved configurations store these
    ''' names, so every name stays. Rows start with the text for BeginWith, StartWith, StartsWith
    ''' and strat; contain it anywhere for Contains, mContain, LIKEx and match; and equal it for
    ''' Exact and FindExact. Letter case is ignored. BeginWith is 1 and Exact is 2, as the forms
    ''' that pass plain numbers expect.
    ''' </summary>
    Public Enum SearchMethodEmum
        Contains = 0
        BeginWith = 1
        Exact = 2
        StartWith = 3
        StartsWith = 4
        strat = 5
        mContain = 6
        LIKEx = 7
        match = 8
        FindExact = 9
    End Enum

    Public Property ColumnName As String
    Public Property HeaderText As String
    Public Property Visible As Boolean = True
    Public Property IncludeInSearch As Boolean = True
    Public Property DisplayIndex As Integer
    Public Property SearchMethod As SearchMethodEmum = SearchMethodEmum.Contains
End Class
