' Turns one job report's name and date range into a named one-row DataTable. Also keeps the job
' register form's local settings, with a default report layout path.
Imports gbDatabase

Public Class JobReport
    Property ReportName As String
    Property StartDate As Date
    Property EndDate As Date

    Public Function ToTable(TableName As String) As DataTable
        Dim myList As New List(Of JobReport)
        myList.Add(Me)
        Dim myDataTable As DataTable
        ' The single instance is wrapped in a list because the converter is called with a list.
        myDataTable = manager.ConvertToDataTable(Of JobReport)(myList)
        myDataTable.TableName = TableName
        myList = Nothing
        Return myDataTable
    End Function


End Class
Public Class JobRegisterConfiguration
    Inherits gbLocalConfiguration
    Sub New()
        FormGUID = "32200"
        ReportPath = "Default\Reports\JBR001.mrt"
    End Sub
    <Xml.Serialization.XmlElement("ReportPath")> _
    Public Property ReportPath As String

End Class
