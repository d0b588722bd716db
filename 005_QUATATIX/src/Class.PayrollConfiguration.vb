' Holds the saved settings for the default payroll form: account filter, what to do after saving,
' print copies and report file. The constructor and ResetConfig assign the same defaults, and the
' attributes control how each property is written to XML and shown in a property grid. ReportPath
' checks new values only while EditMode is on.
Imports System.ComponentModel
Imports System.Xml.Serialization

Public Class PayrollConfiguration
    Inherits gbLocalConfiguration

    Private _ReportPath As String

    Public Sub New()
        With Me
            .FormGUID = "17200"
            .FormName = "DefaultPayroll"
            .ConfigFileVersion = "1.0"
            .AccountFilterColumn = "title"
            .AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.Contains
            .AfterSaveTask = AfterSaveTaskEnum.NewForm
            .PrintCopies = 1
            .ReportPath = "Default\Reports\PYR001.mrt"
            .EditMode = False
        End With
    End Sub
    ''' <summary>
    ''' Calls the base reset first, then reapplies the same defaults as the constructor, so the two
    ''' lists must be changed together.
    ''' </summary>
    Public Overrides Sub ResetConfig()
        MyBase.ResetConfig()
        With Me
            .FormGUID = "17200"
            .FormName = "DefaultPayroll"
            .ConfigFileVersion = "1.0"
            .AccountFilterColumn = "title"
            .AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.Contains
            .AfterSaveTask = AfterSaveTaskEnum.NewForm
            .PrintCopies = 1
            ' EditMode is cleared only after this line, so if it was on, the default path passes
            ' through the compatibility check and can be refused, keeping the old path.
            .ReportPath = "Default\Reports\PYR001.mrt"
            .EditMode = False
        End With

    End Sub
    <Description("Select Filter to search Account. Valid Options are Title,code"),
     DisplayName("Account Filter Column"),
    XmlElement("AccountFilterColumn"),
    Category("Filter Options"),
    TypeConverter(GetType(AccountFilterOptions))>
    Public Property AccountFilterColumn As String

    <XmlElement("AccountFilterMethod"), Category("Filter Options")>
    Public Property AccountFilterMethod As gbDgvComboColumn.SearchMethodEmum

    <XmlElement("AfterSaveTask")>
    Public Property AfterSaveTask As gbLocalConfiguration.AfterSaveTaskEnum

    <Description("Select Report File"),
     Category("Genral Confiuration"),
     XmlElement("ReportPath"),
     Editor(GetType(FileLocationEditor), GetType(Drawing.Design.UITypeEditor))>
    Public Property ReportPath As String

        Get
            Return _ReportPath
        End Get
        Set(value As String)
            ' In edit mode a path is stored only when CheckFormCompablity accepts it for this
            ' FormGUID; a refused value is dropped silently and the previous path stays.
            If EditMode Then
                If CheckFormCompablity(value, FormGUID) Then _ReportPath = value
            Else
                _ReportPath = value
            End If

        End Set

    End Property

    <XmlElement("PrintCopies")>
    Public Property PrintCopies As Integer

End Class
