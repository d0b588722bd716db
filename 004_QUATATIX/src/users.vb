' Represents user records as objects that can be bound to the user interface. `user` reads one row
' by its id through `gbDatabase` and writes itself back with `SendToDB`, which raises
' `SendToDBCompleted` with the id and the state the row had when it was sent. `users` is a
' `BindingList` filled from all user rows at once. Both classes turn a null email, mobile or pwd
' into an empty string.
Imports System.ComponentModel

<Serializable()> Public Class user
    Implements igbBusinessObject
    Public Property id As Integer
    Public Property title As String
    Public Property email As String
    Public Property mobile As String
    Public Property isAdmin As gbData.Common.Common.UserEnum
    Public Property pwd As String

    Public Property PriviousStat As gbData.Common.Common.RowState Implements igbBusinessObject.PriviousStat

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.SendToDB
        ' `Stat` is copied first so the completion event reports the state the row had at send
        ' time.
        PriviousStat = Stat
        Database.UserUpdateToDB(Me)
        RaiseEvent SendToDBCompleted(Me.id, PriviousStat)
    End Sub

    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted

    Public Property Stat As gbData.Common.Common.RowState

    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Load
        Dim DT As DataRow
        ' Set `id` before calling `Load`, because it picks the row to read.
        DT = Database.UserSelectByID(id)
        id = DT("id")
        title = DT("title")
        ' A `DBNull` title or isAdmin would fail the assignment, since only these three fields are
        ' guarded.
        email = If(IsDBNull(DT("email")), "", DT("email"))
        mobile = If(IsDBNull(DT("mobile")), "", DT("mobile"))
        isAdmin = DT("isAdmin")
        pwd = If(IsDBNull(DT("pwd")), "", DT("pwd"))
        ' A loaded user is an existing row, so SendToDB updates it (as after UserAuth).
        Stat = gbData.Common.Common.RowState.RowEdited
    End Sub

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase, ByRef MasterUID As gbData.Common.Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub

    Public Sub Delete(ByRef DB As gbData.gbDatabase) Implements igbBusinessObject.Delete

    End Sub
End Class
Public Class users
    Inherits BindingList(Of user)
    Implements iGbBusinessObjectBL
    Public Sub Load(ByRef DB As gbData.gbDatabase) Implements iGbBusinessObjectBL.Load

        Dim DT As DataTable = DB.UsersSelectAll()
        Dim I As user
        For Each row In DT.Rows
            I = New user
            I.id = row("id")
            I.title = row("title")
            I.email = If(IsDBNull(row("email")), "", row("email"))
            I.mobile = If(IsDBNull(row("mobile")), "", row("mobile"))
            I.isAdmin = row("isAdmin")
            I.pwd = If(IsDBNull(row("pwd")), "", row("pwd"))
            ' Rows go into `Items` rather than through `Add`, so no `ListChanged` event fires for
            ' each row. These users keep the default `Stat`, unlike `user.Load`.
            Me.Items.Add(I)
        Next
    End Sub

    Public Function FindByID(ByVal PKID As Integer) As Object Implements iGbBusinessObjectBL.FindByID
        Return Nothing
    End Function

    Public Sub Load(ByRef Rows() As DataRow, Optional ByVal RowStat As gbData.Common.Common.RowState = gbData.Common.Common.RowState.Update) Implements iGbBusinessObjectBL.Load

    End Sub

    Public Sub Load(ParentID As Integer, ByRef Database As gbData.gbDatabase) Implements iGbBusinessObjectBL.Load

    End Sub

End Class
