''' <summary>
''' Holds the account book form's settings: which column and match method the account search uses,
''' the report file path and the number of print copies. The properties are written as named XML
''' elements and shown in a property grid through their Category, Description and Editor attributes.
''' The constructor and ResetConfig apply the same defaults. The ReportPath setter stores a value
''' unchecked when EditMode is off; when it is on, the value must pass CheckFormCompablity against
''' FormGUID.
''' </summary>
Public Class AccountBookConfiguration
    Inherits gbLocalConfiguration
    <System.ComponentModel.Description("Select Filter to search Account. Valid Options are title,code,mobile,email,company")> _
    <System.ComponentModel.TypeConverterAttribute(GetType(AccountFilterOptions))> _
    <System.Xml.Serialization.XmlElement(ElementName:="AccountSearchFilter")> _
    <System.ComponentModel.Category("Filter Options")> _
    <System.ComponentModel.DisplayName("Customers filter column")> _
    Public Property AccountSearchFilter As String

    <System.Xml.Serialization.XmlElement(ElementName:="AccountFilterMethod")> _
    <System.ComponentModel.Category("Filter Options")> _
    Public Property AccountFilterMethod As gbDgvComboColumn.SearchMethodEmum

    Private _ReportPath As String
    <System.ComponentModel.Editor(GetType(FileLocationEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    <System.Xml.Serialization.XmlElement(ElementName:="ReportPath")> _
    <System.ComponentModel.Description("Select Report File")> _
    Public Property ReportPath As String
        Get
            Return _ReportPath
        End Get
        Set(value As String)
            ' While editing, a path that fails the compatibility check is silently dropped and the
            ' previous path is kept.
            If EditMode Then
                If CheckFormCompablity(value, FormGUID) Then _ReportPath = value
            Else
                _ReportPath = value
            End If
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="PrintCopies")> _
    Public Property PrintCopies As Integer
    Public Sub New()
        With Me
            ' FormGUID is set before ReportPath, so any compatibility check done by the setter
            ' uses this form's id.
            .FormGUID = "31200"
            .FormName = "DefaultAccountBook"
            .ConfigFileVersion = "1.0"
            .AccountSearchFilter = "title"
            .AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.StartWith
            .PrintCopies = 1
            .ReportPath = "Default\Reports\ABK001.mrt"
        End With
    End Sub
    Public Overrides Sub ResetConfig()
        ' The base reset runs first so that its changes cannot overwrite the defaults assigned
        ' below.
        MyBase.ResetConfig()
        With Me
            .FormGUID = "31200"
            .FormName = "DefaultAccountBook"
            .ConfigFileVersion = "1.0"
            .AccountSearchFilter = "title"
            .AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.StartWith
            .PrintCopies = 1
            .ReportPath = "Default\Reports\ABK001.mrt"
        End With
    End Sub
End Class
