''' <summary>
''' Represents a location record with an ID and a Title that reads, writes and deletes itself
''' through a gbDatabase. Each operation sets Stat before calling the database. Delete and SendToDB
''' then copy Stat into PriviousStat and raise SendToDBCompleted with the ID and that state.
''' </summary>
Public Class Location
    Implements igbBusinessObject
    Public Sub Delete(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Delete
        ' Stat is set first so PriviousStat, and the event, carry rowDelete.
        Stat = gbData.Common.Common.RowState.rowDelete
        PriviousStat = Stat
        Database.LcationsDelete(Me)
        RaiseEvent SendToDBCompleted(ID, PriviousStat)
    End Sub
    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Load
        ' The database call receives this object while it is marked rowLoad.
        Stat = gbData.Common.Common.RowState.rowLoad
        Database.Locations_Select_ByID(Me)
    End Sub
    Public Property PriviousStat As gbData.Common.Common.RowState Implements igbBusinessObject.PriviousStat

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.SendToDB
        ' Captured before the update so handlers get the state that was sent.
        PriviousStat = Stat
        Database.LocationsUpdateToDB(Me)
        ' Raised only once the update call returns, so an exception there means no event.
        RaiseEvent SendToDBCompleted(ID, PriviousStat)
    End Sub
    Public Sub SendToDB(ByRef Database As gbData.gbDatabase, ByRef MasterUID As gbData.Common.Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB
    End Sub
    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted
    Public Property Stat As gbData.Common.Common.RowState
    Public Property ID As Integer
    Public Property Title As String
End Class
