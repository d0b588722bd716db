''' <summary>
''' Invoice book settings, loaded from a data row, that build the next serial number. Each serial is
''' a prefix, then a zero-padded number, then a suffix. A bindable books list holds these records.
''' </summary>
Public Class book
    Property id As Integer
    Property title As String
    Property Prefix As String
    Property Sufix As String
    Property StartingNumber As Long
    Property NumWidth As Integer
    Property invCount As Integer


    ''' <summary>
    ''' Does nothing when Row is Nothing. Any non-null column other than Sufix or invCount that
    ''' holds DBNull makes the conversion throw.
    ''' </summary>
    Sub Fill(Row As DataRowView)
        If IsNothing(Row) = False Then
            id = CInt(Row.Item("id"))
            title = CStr(Row.Item("title"))
            Prefix = CStr(Row.Item("Prefix"))
            ' A null Sufix or invCount keeps its previous value. On a new object that is Nothing
            ' or 0.
            If IsDBNull(Row.Item("Sufix")) = False Then Sufix = CStr(Row.Item("Sufix"))
            StartingNumber = CLng(Row.Item("StartingNumber"))
            NumWidth = CInt(Row.Item("NumWidth"))
            If IsDBNull(Row.Item("invCount")) = False Then invCount = CInt(Row.Item("invCount"))
        End If

    End Sub

    Sub Fill(Row As DataRow)
        If IsNothing(Row) = False Then
            id = CInt(Row.Item("id"))
            title = CStr(Row.Item("title"))
            Prefix = CStr(Row.Item("Prefix"))
            If IsDBNull(Row.Item("Sufix")) = False Then Sufix = CStr(Row.Item("Sufix"))
            StartingNumber = CLng(Row.Item("StartingNumber"))
            NumWidth = CInt(Row.Item("NumWidth"))
            If IsDBNull(Row.Item("invCount")) = False Then invCount = CInt(Row.Item("invCount"))
        End If

    End Sub

    ''' <summary>
    ''' With invCount 12 the number is 13 and StartingNumber is ignored. With invCount 0 or less,
    ''' StartingNumber is used as it is.
    ''' </summary>
    Function GenSerial() As String

        If invCount > 0 Then
            ' Padding follows the pattern Uitility.PlaceHolderZeros builds for NumWidth.
            Return Prefix & Format(invCount + 1, Uitility.PlaceHolderZeros(NumWidth)) & Sufix
        Else
            Return Prefix & Format(StartingNumber, Uitility.PlaceHolderZeros(NumWidth)) & Sufix
        End If

    End Function

End Class

Public Class books
    Inherits ComponentModel.BindingList(Of book)
End Class
