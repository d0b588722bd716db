' Represents a process row (title, rate, duration, remark, invoice line) as a business object that
' delegates loading, saving and deleting to gbDatabase. Saving and deleting both raise
' SendToDBCompleted with the key and the row state captured before the database call. processBL is
' the bindable list type for these objects.
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common.Common

Public Class process
    Implements igbBusinessObject

    Property PkID As Integer
    Property title As String
    Property rate As Decimal
    Property durationDays As Integer
    Property remark As String
    Property InvLineID As Integer
    ''' <summary>
    ''' The database call receives this instance and fills it, presumably selecting by PkID.
    ''' </summary>
    Public Sub Load(ByRef Database As gbDatabase) Implements igbBusinessObject.Load
        Database.ProcessSelectByID(Me)
    End Sub
    Property PriviousStat As RowState Implements igbBusinessObject.PriviousStat
    Public Sub SendToDB(ByRef Database As gbDatabase) Implements igbBusinessObject.SendToDB
        ' Stat is copied before the update call, so the event reports the state the row had when
        ' it was sent even if that state changes during the update.
        PriviousStat = Stat
        Database.processUpdate(Me)
        RaiseEvent SendToDBCompleted(PkID, PriviousStat)
    End Sub

    Public Sub SendToDB(ByRef Database As gbDatabase, ByRef MasterUID As MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub

    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted

    Property Stat As RowState

    ''' <summary>
    ''' Deletes by key alone and then raises the same completion event as a save, carrying the state
    ''' captured before the delete.
    ''' </summary>
    Public Sub Delete(ByRef DB As gbDatabase) Implements igbBusinessObject.Delete
        PriviousStat = Stat
        DB.ProcessDelete(PkID)
        RaiseEvent SendToDBCompleted(PkID, PriviousStat)
    End Sub
End Class

''' <summary>
''' A BindingList of process objects, so bound controls see additions and removals.
''' </summary>
Public Class processBL
    Inherits System.ComponentModel.BindingList(Of process)
    Implements iGbBusinessObjectBL

    Public Function FindByID(PKID As Integer) As Object Implements iGbBusinessObjectBL.FindByID
        Return Nothing
    End Function

    Public Overloads Sub Load(ByRef Database As gbDatabase) Implements iGbBusinessObjectBL.Load

    End Sub

    Public Overloads Sub Load(ParentID As Integer, ByRef Database As gbDatabase) Implements iGbBusinessObjectBL.Load

    End Sub

    Public Overloads Sub Load(ByRef Rows() As DataRow, Optional RowStat As RowState = RowState.Update) Implements iGbBusinessObjectBL.Load

    End Sub
End Class
