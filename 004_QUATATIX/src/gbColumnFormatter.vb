' Turns stored column codes into display text during composite formatting. When this object is
' passed as the provider to String.Format, GetFormat returns it, and Format chooses a converter by
' the format string after the colon, as in {0:YN}. DBNull values and unrecognised format strings
' return Nothing.
Imports System.Security.Cryptography
Public Class gbColumnFormatter
    Implements ICustomFormatter, IFormatProvider

    Function Format(format1 As String, arg As Object, formatProvider As IFormatProvider) As String Implements ICustomFormatter.Format
        If IsDBNull(arg) Then
            Return Nothing
        End If

        Select Case format1
            Case "YN"
                Return YN_Format(arg)
            Case "IS"
                Return IS_Format(arg)
            Case "PS"
                Return PS_Format(arg)
            Case "DS"
                Return DS_Format(arg)
            Case "PR"
                Return PR_Format(arg)
            Case "AMT"
                Return AMT_Format(arg)

            Case Else
                Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' Only requests for ICustomFormatter receive this object; any other type receives Nothing.
    ''' </summary>
    Public Function GetFormat(formatType As Type) As Object Implements IFormatProvider.GetFormat
        If formatType Is GetType(ICustomFormatter) Then
            Return Me
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Only positive amounts are shown, as currency in the current culture. Zero and negative
    ''' amounts both return an empty string.
    ''' </summary>
    Function AMT_Format(Arg As Decimal) As String
        Select Case Arg
            Case 0
                Return ""
            Case Is > 0
                Return FormatCurrency(Arg)
            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' The string argument is compared against numeric cases, so "1" matches Case 1. YN and DS map
    ''' the same codes in opposite ways: YN treats 1 as Yes and 2 as No, while DS treats 1 as No and
    ''' 2 as Yes.
    ''' </summary>
    Public Function YN_Format(arg As String) As String
        Select Case arg
            Case 2 : Return "No"
            Case 1 : Return "Yes"
            Case Else : Return "Invalid Option"
        End Select
    End Function

    Public Function PR_Format(arg As String) As String
        Select Case arg
            Case 2 : Return "Urgent"
            Case 1 : Return "Normal"
            Case Else : Return "Invalid Option"
        End Select
    End Function
    Public Function DS_Format(arg As String) As String
        Select Case arg
            Case 1 : Return "No"
            Case 2 : Return "Yes"
            Case Else : Return "Invalid Option"
        End Select
    End Function
    Public Function IS_Format(arg As String) As String
        ' IS converts with CInt first, so the fallback message can show the number: an argument of
        ' 3 gives "Invalid Argument :3".
        Select Case CInt(arg)
            Case 1 : Return "Not Done"
            Case 2 : Return "Done"
            Case Else : Return "Invalid Argument :" & CInt(arg)
        End Select
    End Function
    Public Function PS_Format(arg As String) As String
        Select Case arg
            Case 1 : Return "Under Process"
            Case 2 : Return "Finished"
            Case Else : Return "Invalid Option"
        End Select
    End Function


   
End Class
