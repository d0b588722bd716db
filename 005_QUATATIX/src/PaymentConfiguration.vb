' Holds the payment voucher form's settings, each written as a named XML element and shown in a
' property grid through its category, description and editor attributes. The constructor and
' ResetConfig assign the same defaults. ResetConfig first runs the base reset, then applies these
' values on top. Only ReportPath has its own setter logic, which can refuse a new value.
Imports gbLibrary
Public Class PaymentConfiguration
    Inherits gbLocalConfiguration

    Public Sub New()
       
        FormGUID = "14200"
        Me.FormName = "DefaultPaymentVoucher"
        Me.ConfigFileVersion = "1.0"
        AccountSearchFilter = "title"
        AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.Contains
        AfterSaveTask = AfterSaveTaskEnum.NewForm
        PrintCopies = 1
        ReportPath = "Default\Reports\PMT001.mrt"
    End Sub

    Public Overrides Sub ResetConfig()
        ' The base reset runs first so that the assignments below take precedence over anything it
        ' sets.
        MyBase.ResetConfig()
        ' These values are repeated from the constructor, so any change to a default has to be
        ' made in both places.
        FormGUID = "14200"
        Me.FormName = "DefaultPaymentVoucher"
        Me.ConfigFileVersion = "1.0"
        AccountSearchFilter = "title"
        AccountFilterMethod = gbDgvComboColumn.SearchMethodEmum.Contains
        AfterSaveTask = AfterSaveTaskEnum.NewForm
        PrintCopies = 1
        ReportPath = "Default\Reports\PMT001.mrt"
    End Sub

    <System.Xml.Serialization.XmlElement(elementname:="AccountSearchFilter")> _
    <ComponentModel.TypeConverter(GetType(AccountFilterOptions))> _
    <ComponentModel.Description("Select Filter to search Account. Valid Options are title,code,mobile,email,company")> _
    <ComponentModel.Category("Filter Options")> _
    <ComponentModel.DisplayName("Customers filter column")> _
    Public Property AccountSearchFilter As String

    <System.Xml.Serialization.XmlElement(elementname:="AccountFilterMethod")> _
    <ComponentModel.Category("Filter Options")> _
    Public Property AccountFilterMethod As gbDgvComboColumn.SearchMethodEmum

    <System.Xml.Serialization.XmlElement(elementname:="AfterSaveTask")> _
    Public Property AfterSaveTask As AfterSaveTaskEnum

    Dim _ReportPath As String
    <System.Xml.Serialization.XmlElement(elementname:="ReportPath")> _
    <ComponentModel.Description("Select Report File")> _
    <ComponentModel.Editor(GetType(FileLocationEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property ReportPath As String
        Get
            Return _ReportPath
        End Get
        Set(value As String)
            ' In edit mode, a path that CheckFormCompablity rejects for this FormGUID is dropped
            ' and the old path is kept. Outside edit mode, any value is stored without a check.
            If EditMode Then
                If CheckFormCompablity(value, Me.FormGUID) = False Then
                    Exit Property
                End If
            End If
            _ReportPath = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as given, with no range check.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(elementname:="PrintCopies")> _
    Public Property PrintCopies As Integer
End Class
