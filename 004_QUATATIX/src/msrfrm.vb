' Keeps master setup records loaded from the database and builds identifier strings from them, and
' defines a measurement form with its questions that saves itself according to its row state.
' MasterSetupBL fills itself from mastersetupSelectAll, looks up the active setup for a master
' code, and joins prefix, a number formatted to the setup's field width, and suffix. msrfrm
' chooses insert, update or delete from Stat, copies that state into PriviousStat first, and then
' raises SendToDBCompleted with its id and that state.
Imports QUATATIX.bradeRix.gbDatabase
Imports QUATATIX.bradeRix.Common
Public Class MasterSetupBL
    Inherits System.ComponentModel.BindingList(Of MasterSetup)
    Implements iGbBusinessObjectBL

    ''' <summary>
    ''' Needs an active setup for id: Item returns Nothing otherwise, and reading PrvKey then
    ''' throws. A positive PrvKey gives the key after it; otherwise StartNum is used as is. If the
    ''' width pattern were "00000", PrvKey 41 would give Prefix &amp; "00042" &amp; Sufix.
    ''' </summary>
    Public Function GetUid(ByRef id As gbData.Common.Common.MasterUIDEnum, ByRef DB As gbData.gbDatabase) As String
        Dim obj As MasterSetup = Item(id)
        If obj.PrvKey > 0 Then
            Return obj.Prefix & Format((obj.PrvKey + 1), Uitility.PlaceHolderZeros(obj.FiledWidth)) & obj.Sufix
        Else
            Return obj.Prefix & Format(obj.StartNum, Uitility.PlaceHolderZeros(obj.FiledWidth)) & obj.Sufix
        End If
    End Function
    Public Function Item(id As gbData.Common.Common.MasterUIDEnum) As MasterSetup
        ' Only rows with isActive = 1 qualify, and the first such row wins; ElementAtOrDefault
        ' returns Nothing when none match.
        Return Me.Where(Function(f) f.MasterCode = id And f.isActive = 1).ElementAtOrDefault(0)
    End Function

    Public Function FindItemsByMasterCode(id As gbData.Common.Common.MasterUIDEnum) As List(Of MasterSetup)
        ' Unlike Item, includes inactive rows and returns every match.
        Return Me.Where(Function(f) f.MasterCode = id).ToList
    End Function
    Public Function FindByID(PKID As Integer) As Object Implements iGbBusinessObjectBL.FindByID
        Return Nothing
    End Function
    Public Sub Load(ByRef Rows() As DataRow, Optional ByVal RowStat As gbData.Common.Common.RowState = gbData.Common.Common.RowState.Modified) Implements iGbBusinessObjectBL.Load
    End Sub

    ''' <summary>
    ''' Appends without clearing, so a second call adds each row again.
    ''' </summary>
    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements iGbBusinessObjectBL.Load
        Dim dt As DataTable = Database.mastersetupSelectAll()
        For Each row As DataRow In dt.Rows
            Dim Obj As New MasterSetup
            Obj.Fill(row)
            Me.Add(Obj)
        Next
        ' The rows have already been copied into MasterSetup objects by Fill, so the table is not
        ' needed afterwards.
        dt.Dispose()
    End Sub
    Public Sub Load1(ParentID As Integer, ByRef Database As gbData.gbDatabase) Implements iGbBusinessObjectBL.Load
    End Sub
End Class

Public Class msrfrmque

    Public Property id As Integer
    Public Property msrfrmid As Integer
    Public Property title As String
    Public defaultopts As New List(Of String)

    Public Property remark As String
    Public Property sr As Integer
    ''' <summary>
    ''' Starts as Added, so a new question counts as a pending insert.
    ''' </summary>
    Public Property Stat As gbData.Common.Common.RowState = gbData.Common.Common.RowState.Added
End Class

Public Class msrfrmques
    Inherits System.ComponentModel.BindingList(Of msrfrmque)

End Class

Public Class msrfrm
    Implements igbBusinessObject

    Public Property id As Integer
    Public Property title As String
    Public Property remark As String

    Public Property Questions As New msrfrmques
    Public Property TrashQuestions As New msrfrmques

    Public Property tblError As New dbError
    Public Sub Delete(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Delete
        ' Stat is set before it is copied, so listeners receive Deleted as the previous state.
        Stat = gbData.Common.Common.RowState.Deleted
        PriviousStat = Stat
        Database.msrfrmsDelete(Me.id)
        RaiseEvent SendToDBCompleted(Me.id, Me.PriviousStat)
    End Sub
    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Load

    End Sub

    Property PriviousStat As gbData.Common.Common.RowState Implements igbBusinessObject.PriviousStat
    Public Sub SendToDB(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.SendToDB
        ' Records the state being acted on, because the event below reports PriviousStat rather
        ' than Stat.
        PriviousStat = Stat
        Select Case Stat
            Case gbData.Common.Common.RowState.Unchanged
            Case gbData.Common.Common.RowState.Added
                Database.msrfrmsInsert(Me)
            Case gbData.Common.Common.RowState.Modified
                Database.msrfrmsUpdate(Me)
            ' Unchanged and Deleted write nothing here; deletion goes through Delete.
            Case gbData.Common.Common.RowState.Deleted
        End Select

        ' Raised for every state, including those that wrote nothing.
        RaiseEvent SendToDBCompleted(Me.id, Me.PriviousStat)
    End Sub
    Public Sub SendToDB(ByRef Database As gbData.gbDatabase, ByRef MasterUID As gbData.Common.Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub
    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted
    Public Property Stat As gbData.Common.Common.RowState
End Class
