' A unit carries an id and a title, raises PropertyChanged on each change, and tracks its row
' state for the business-object interface. New marks it Added, and Load and unitBL.Fill mark it as
' stored. Delete and SendToDB copy Stat into PriviousStat before they call the database, so the
' SendToDBCompleted handler learns which action was done.
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common.Common
Imports System.ComponentModel

Public Class unit
    Implements INotifyPropertyChanged
    Implements igbBusinessObject

    Private _id As Integer
    Private _title As String

    Property id As Integer
        Get
            Return _id
        End Get
        Set(value As Integer)
            ' The event is raised on every assignment, even when the value is the same.
            _id = value
            NotifyPropertyChanged("id")
        End Set
    End Property

    Property title As String
        Get
            Return _title
        End Get
        Set(value As String)
            _title = value
            NotifyPropertyChanged("title")
        End Set
    End Property

    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

    Private Sub NotifyPropertyChanged(PropName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropName))
    End Sub

    Public Sub Delete(ByRef Database As gbDatabase) Implements igbBusinessObject.Delete
        ' Stat is set before the delete call, so a failing UnitDelete leaves it Deleted with no
        ' completion event.
        Stat = RowState.Deleted
        PriviousStat = Stat

        Database.UnitDelete(id)

        RaiseEvent SendToDBCompleted(id, PriviousStat)

    End Sub

    Public Sub Load(ByRef Database As gbDatabase) Implements igbBusinessObject.Load

        Dim r = Database.UnitSelectByID(id)

        title = r("title")

        ' A loaded unit is a stored row, so a save updates it.
        Stat = RowState.RowEdited

    End Sub

    Public Property PriviousStat As bradeRix.Common.Common.RowState Implements igbBusinessObject.PriviousStat

    Public Sub SendToDB(ByRef Database As gbDatabase) Implements igbBusinessObject.SendToDB

        ' Captured before the update so the event reports the state that was saved.
        PriviousStat = Stat
        Database.UnitsUpdate(Me)
        RaiseEvent SendToDBCompleted(id, PriviousStat)

    End Sub

    Public Sub SendToDB(ByRef Database As gbDatabase, ByRef MasterUID As MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub

    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted

    Public Property Stat As bradeRix.Common.Common.RowState

    Sub New()
        Stat = RowState.Added
    End Sub

End Class

Public Class unitBL
    Inherits BindingList(Of unit)

    Public Sub Fill(DataTable As DataTable)
        Dim u As unit
        For Each r As DataRow In DataTable.Rows
            u = New unit
            u.id = r("id")
            u.title = r("title")
            ' Set after the property assignments so it replaces the Added state from the
            ' constructor; items already in the list are not cleared.
            u.Stat = RowState.Unchanged
            Add(u)
        Next
    End Sub

End Class
