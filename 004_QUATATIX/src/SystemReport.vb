' Describes report entries and loads them into a bindable list through the shared business-object
' interfaces. SystemReportBL.Load turns each row from the report select into a SystemReport by
' copying its columns one by one, then appends it. A single report is written back through its
' one-argument SendToDB. The interface's ID-based Load on the list forwards to Load1.
Imports QUATATIX.bradeRix
Imports System.ComponentModel

Public Class SystemReport
    Implements igbBusinessObject

    Public Property PKID As Integer
    Public Property ReportName As String
    Public Property Remark As String

    Public Property ReportType As bradeRix.Common.Common.VoucherEnum
    Public Property isActive As Integer
    Public Property ReportPath As String

    Public Property PriviousStat As bradeRix.Common.Common.RowState Implements igbBusinessObject.PriviousStat
    ''' <summary>
    ''' Passes itself to SystemReportToDB without touching Stat or PriviousStat and without raising
    ''' SendToDBCompleted.
    ''' </summary>
    Public Sub SendToDB(ByRef DB As gbDatabase) Implements igbBusinessObject.SendToDB
        DB.SystemReportToDB(Me)
    End Sub

    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted

    Public Property Stat As bradeRix.Common.Common.RowState

    Public Sub Load(ByRef Database As gbDatabase) Implements igbBusinessObject.Load

    End Sub

    Public Sub SendToDB(ByRef Database As bradeRix.gbDatabase, ByRef MasterUID As bradeRix.Common.Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub

    Public Sub Delete(ByRef DB As gbDatabase) Implements igbBusinessObject.Delete

    End Sub
End Class

Public Class SystemReportBL
    Inherits BindingList(Of SystemReport)
    Implements iGbBusinessObjectBL

    Public Sub Load(ByRef DB As bradeRix.gbDatabase) Implements iGbBusinessObjectBL.Load

        ' The list is not cleared first, so a second Load appends the same reports again.
        Dim t = DB.SystemReportSelectAll
        Dim ot As SystemReport
        For Each r As DataRow In t.Rows
            ot = New SystemReport
            ot.PKID = r("PKID")
            ot.ReportName = r("ReportName")
            ot.Remark = r("Remark")
            ot.ReportType = r("ReportType")
            ot.ReportPath = r("ReportPath")
            ot.isActive = r("isActive")
            Add(ot)
        Next
    End Sub

    Public Function FindByID(ByVal PKID As Integer) As Object Implements iGbBusinessObjectBL.FindByID
        Return Nothing
    End Function

    Public Sub Load(ByRef Rows() As DataRow, Optional ByVal RowStat As bradeRix.Common.Common.RowState = bradeRix.Common.Common.RowState.Update) Implements iGbBusinessObjectBL.Load

    End Sub

    Public Sub Load1(ParentID As Integer, ByRef Database As gbDatabase)
    End Sub

    ''' <summary>
    ''' Because this is private, the ID-based load is reachable only through the interface, and it
    ''' forwards to Load1.
    ''' </summary>
    Private Sub Load(ByVal ParentID As Integer, ByRef Database As gbDatabase) Implements iGbBusinessObjectBL.Load
        Load1(ParentID, Database)
    End Sub
End Class
