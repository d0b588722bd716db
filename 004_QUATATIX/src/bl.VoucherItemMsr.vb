''' <summary>
''' Holds a bindable, serializable list of VoucherItemMsr answer records. Load fills it from an
''' array of DataRows, one object per row, and CopyToBL puts copies of every item into another list.
''' The database-based Load overloads are reached through the interface; the private one passes its
''' arguments to Load2.
''' </summary>
<Serializable()>
Public Class VoucherItemMsrBL
    Inherits System.ComponentModel.BindingList(Of VoucherItemMsr)
    Implements iGbBusinessObjectBL

    ''' <summary>
    ''' Appends whatever each item's Copy returns to MsrBl without clearing MsrBl first, so calling
    ''' it twice with the same target gives duplicate entries.
    ''' </summary>
    Public Sub CopyToBL(ByRef MsrBl As VoucherItemMsrBL)
        For Each item As VoucherItemMsr In Me
            MsrBl.Add(item.Copy)
        Next
    End Sub

    Public Sub Load(ByRef Rows As DataRow(), Optional ByVal RowStat As gbData.Common.Common.RowState = gbData.Common.Common.RowState.Update) Implements iGbBusinessObjectBL.Load
        For Each dr As DataRow In Rows
            Dim c As New VoucherItemMsr
            With c
                ' Each loaded row takes RowStat (Update), so a save writes its answer back.
                .Stat = RowStat
                .id = CLng(dr("id"))
                .quesid = CLng(dr("quesid"))
                ' Only answervalue and defaultopts are guarded against DBNull and otherwise keep
                ' the new object's defaults, while Question and Remark go straight through CStr,
                ' so a DBNull in either of those columns throws InvalidCastException.
                If Not IsDBNull(dr("answervalue")) Then
                    .answervalue = CStr(dr("answervalue"))
                End If
                .Question = CStr(dr("Question"))
                If Not IsDBNull(dr("defaultopts")) Then
                    .defaultopts = CStr(dr("defaultopts"))
                End If
                .Remark = CStr(dr("Remark"))
            End With
            Me.Add(c)
        Next
    End Sub

    Public Function FindByID(PKID As Integer) As Object Implements iGbBusinessObjectBL.FindByID
        Return Nothing
    End Function

    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements iGbBusinessObjectBL.Load
    End Sub

    Public Sub Load2(ParentID As Integer, ByRef Database As gbData.gbDatabase)
    End Sub

    ''' <summary>
    ''' This private interface implementation forwards to the public Load2, so code holding the
    ''' concrete class calls Load2 for the same work.
    ''' </summary>
    Private Sub Load(ParentID As Integer, ByRef Database As gbData.gbDatabase) Implements iGbBusinessObjectBL.Load
        Call Load2(ParentID, Database)
    End Sub
End Class
