' Holds the settings for a journal voucher form, stored as XML elements and edited in a property
' grid whose categories, editors and converters come from the attributes. The constructor and
' ResetConfig apply the same defaults, and the ReportPath setter guards report changes while the
' configuration is being edited.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports gbControls
Imports Common

Public Class JournalConfiguration
    Inherits gbLocalConfiguration


    <XmlElement(ElementName:="AccountSearchFilter")>
    <Category("Filter Options")>
    <TypeConverter(GetType(AccountFilterOptions))>
    <DisplayName("Customers filter column")>
    <Description("Select Filter to search Account. Valid Options are title,code,mobile,email,company")>
    Public Property AccountSearchFilter As String
    <XmlElement(ElementName:="AccountFilterMethod")>
    <Category("Filter Options")>
    Public Property AccountFilterMethod As gbDgvComboColumn.SearchMethodEmum
    <XmlElement(ElementName:="AfterSaveTask")>
    Public Property AfterSaveTask As AfterSaveTaskEnum
    Private _ReportPath As String

    <XmlElement(ElementName:="ReportPath")>
    <Editor(GetType(FileLocationEditor), GetType(Drawing.Design.UITypeEditor))>
    Public Property ReportPath As String
        Get
            Return _ReportPath
        End Get
        Set(ByVal value As String)
            ' While editing, a new path is kept only if CheckFormCompablity accepts it for the
            ' current FormGUID; a rejected value is dropped without error and the previous path
            ' stays.
            If Me.EditMode Then
                If Me.CheckFormCompablity(value, Me.FormGUID) Then _ReportPath = value
            Else
                _ReportPath = value
            End If
        End Set
    End Property

    <XmlElement(ElementName:="PrintCopies")>
    Public Property PrintCopies As Integer

    Public Sub New()
        'Default Values
        With Me
            .FormGUID = "15200"
            .FormName = "DefaultReceiptVoucher"
            .ConfigFileVersion = "1.0"
            .AccountSearchFilter = "title"
            .AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.mContain
            .AfterSaveTask = AfterSaveTaskEnum.NewForm
            .PrintCopies = 1
            .ReportPath = "Default\Reports\JVC001.mrt"
        End With
    End Sub

    ''' <summary>
    ''' The base reset runs first, so these defaults overwrite anything it restores.
    ''' </summary>
    Public Overrides Sub ResetConfig()
        MyBase.ResetConfig()

        'Default Values
        With Me
            .FormGUID = "15200"
            .FormName = "DefaultReceiptVoucher"
            .ConfigFileVersion = "1.0"
            .AccountSearchFilter = "title"
            .AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.mContain
            .AfterSaveTask = AfterSaveTaskEnum.NewForm
            .PrintCopies = 1
            ' FormGUID is assigned earlier in this block, so any compatibility check made in edit
            ' mode uses the default GUID.
            .ReportPath = "Default\Reports\JVC001.mrt"
        End With
    End Sub
End Class
