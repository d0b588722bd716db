' Declares contracts for business-object collections, loaded from a database, a parent ID or data
' rows and searched by key, and for single objects that save, load and delete themselves.
Imports QUATATIX.bradeRix.Common.Common
Imports QUATATIX.bradeRix

Public Interface iGbBusinessObjectBL
    ''' <summary>
    ''' When Called Clean the Store list Save One Record Only
    ''' </summary>
    ''' <remarks></remarks>
    Overloads Sub Load(ByRef Database As gbDatabase)
    Overloads Sub Load(ByVal ParentID As Integer, ByRef Database As gbDatabase)
    ''' <summary>
    ''' RowStat is optional and defaults to 1 when omitted.
    ''' </summary>
    Overloads Sub Load(ByRef Rows() As DataRow, Optional ByVal RowStat As gbData.Common.Common.RowState = 1)
    Function FindByID(ByVal PKID As Integer)
End Interface

Public Interface igbBusinessObject
    Property PriviousStat() As RowState
    Overloads Sub SendToDB(ByRef Database As gbDatabase, ByRef MasterUID As MasterUIDEnum)
    Overloads Sub SendToDB(ByRef Database As gbDatabase)
    Sub Load(ByRef Database As gbDatabase)
    Sub Delete(ByRef Database As gbDatabase)
    ''' <summary>
    ''' Carries the record's key and the row state of the finished action.
    ''' </summary>
    Event SendToDBCompleted(ByVal PkID As Long, ByVal ActionCompleted As RowState)
End Interface
