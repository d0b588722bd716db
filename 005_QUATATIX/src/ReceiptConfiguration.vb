' Holds the local settings for a receipt voucher form, built on gbLocalConfiguration, and maps
' each setting to a named XML element. The constructor and ResetConfig assign the same defaults,
' so a new instance and a reset one match. ReportPath checks its setter: in edit mode, a path is
' stored only if CheckFormCompablity accepts it for this form's GUID.
Imports System.ComponentModel
Public Class ReceiptConfiguration
    Inherits gbLocalConfiguration

    Private _ReportPath As String

    ''' <summary>
    ''' These defaults mirror ResetConfig, so change both together or a reset will differ from a
    ''' fresh instance.
    ''' </summary>
    Sub New()
        With Me
            .FormGUID = "13200"
            .FormName = "DefaultReceiptVoucher"
            .ConfigFileVersion = "1.0"


            .AccountSearchFilter = "title"
            .AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.strat
            .AfterSaveTask = gbLocalConfiguration.AfterSaveTaskEnum.NewForm
            .PrintCopies = 1
            .ReportPath = "Default\Reports\REC001.mrt"
        End With
    End Sub
    Overrides Sub ResetConfig()
        ' The base reset runs first, so the assignments below are applied last.
        Call MyBase.ResetConfig()
        With Me
            .FormGUID = "13200"
            .FormName = "DefaultReceiptVoucher"
            .ConfigFileVersion = "1.0"
            .AccountSearchFilter = "title"
            .AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.strat
            .AfterSaveTask = gbLocalConfiguration.AfterSaveTaskEnum.NewForm
            .PrintCopies = 1
            .ReportPath = "Default\Reports\REC001.mrt"
        End With
    End Sub


#Region "Configuration Fields"
    <Category("Filter Options")>
    <DisplayName("Customers filter column")>
    <Description("Select Filter to search Account. Valid Options are title,code,mobile,email,company")>
    <TypeConverter(GetType(AccountFilterOptions))>
    <Xml.Serialization.XmlElement(ElementName:="AccountSearchFilter")>
    Public Property AccountSearchFilter As String
    <Category("Filter Options")>
    <Xml.Serialization.XmlElement(ElementName:="AccountFilterMethod")>
    Property AccountFilterMethod As gbDgvComboColumn.SearchMethodEmum


    <Xml.Serialization.XmlElement(ElementName:="AfterSaveTask")>
    Public Property AfterSaveTask As gbLocalConfiguration.AfterSaveTaskEnum
    <Xml.Serialization.XmlElement(ElementName:="ReportPath")>
    <System.ComponentModel.Editor(GetType(FileLocationEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property ReportPath As String
        Get
            Return (_ReportPath)

        End Get
        Set(value As String)
            ' Outside edit mode, any value is stored unchecked. In edit mode, a rejected path is
            ' silently dropped and the previous path is kept.
            If EditMode = True Then
                If CheckFormCompablity(value, FormGUID) = True Then
                    _ReportPath = value
                End If
            Else
                _ReportPath = value
            End If
        End Set
    End Property

    <Xml.Serialization.XmlElement(ElementName:="PrintCopies")>
    Property PrintCopies As Integer


#End Region


End Class
