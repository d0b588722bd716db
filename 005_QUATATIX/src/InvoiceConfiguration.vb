' Holds the settings of a sales invoice form: search columns and methods, after-save task,
' printing, customer popup, terms text and an SMS template. The constructor fills in defaults and
' ResetConfig, run when the base raises ResetConfiguration, writes the same values again. The
' attributes give each property its XML tag for saving and its grouping, label and editor in a
' property grid. ReportPath alone has a custom setter: in edit mode a new path is kept only if
' CheckFormCompablity accepts it for FormGUID.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports Common
Imports gbLocalConfiguration

Public Class InvoiceConfiguration
    Inherits gbLocalConfiguration
    Implements INotifyPropertyChanged

    Public Sub New()
        MyBase.New()
        ' FormGUID is set only here, and it is the id the ReportPath setter passes to the
        ' compatibility check.
        Me.FormGUID = "11200"
        Me.FormName = "DefaultSalesInvoice"
        Me.ConfigFileVersion = "1.0"
        Me.CustomerFilterColumn = "title"
        Me.CustomerFilterMethod = gbDgvComboColumn.SearchMethodEmum.match
        Me.ItemFilterColumn = "ItemName"
        Me.ITEMFILTERMETHOD = gbDgvComboColumn.SearchMethodEmum.match
        Me.AFTERSAVETASK = AfterSaveTaskEnum.DoNothing
        Me.PrintCopies = 1
        ' This assignment goes through the ReportPath setter while EditMode still holds whatever
        ' the base constructor left. EditMode is cleared only a few lines later.
        Me.ReportPath = "Default\Reports\INV002.mrt"
        Me.CustInfoPopup = YesNoEnum.Yes
        Me.CustInfoPopupTimeOut = 5
        Me.ReportTitle = "Invoice"
        ' The CDATA block keeps the two terms lines and their line break together as one text for
        ' the property.
        Me.TOS = <c><![CDATA[Goods once sold will be not taken back.
20% interest will be charged after 15 days on due invoice.]]></c>
        Me.EditMode = False
        Me.SmsAfterCreate = False
        ' The {Account}, {VcNumber} and {Amount} markers stay literal here, because nothing in
        ' this class replaces them.
        Me.SMSTemplate = <c><![CDATA[Hi {Account}, Inv. {VcNumber} is genrated. Of Amount Rs {Amount}. Thanks for visit us.]]></c>
    End Sub
    ''' <summary>
    ''' Nothing in this class raises this event, so changing a property here notifies no handler.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Backing store for ReportPath, the only property whose setter can refuse a value.
    ''' </summary>
    Private _ReportPath As String

#Region "Properties"
    ''' <summary>
    ''' Reset leaves FormGUID untouched and sets the popup timeout to 5, as a new instance
    ''' does. ReportPath is assigned before EditMode is cleared, so a reset in edit mode
    ''' sends the default path through the compatibility check.
    ''' </summary>
    Public Overrides Sub ResetConfig() Handles Me.ResetConfiguration
        ' These defaults repeat the constructor's values, so a change to one list belongs in the
        ' other too.
        Me.FormName = "DefaultSalesInvoice"
        Me.ConfigFileVersion = "1.0"
        Me.CustomerFilterColumn = "title"
        Me.CustomerFilterMethod = gbDgvComboColumn.SearchMethodEmum.match
        Me.ItemFilterColumn = "ItemName"
        Me.ITEMFILTERMETHOD = gbDgvComboColumn.SearchMethodEmum.match
        Me.AFTERSAVETASK = AfterSaveTaskEnum.DoNothing
        Me.PrintCopies = 1
        Me.ReportPath = "Default\Reports\INV002.mrt"
        Me.CustInfoPopup = YesNoEnum.Yes
        Me.CustInfoPopupTimeOut = 5
        Me.ReportTitle = "Invoice"
        Me.TOS = <c><![CDATA[Goods once sold will be not taken back.
20% interest will be charged after 15 days on due invoice.]]></c>
        Me.EditMode = False
        Me.SmsAfterCreate = False
        Me.SMSTemplate = <c><![CDATA[Hi {Account}, Inv. {VcNumber} is genrated. Of Amount Rs {Amount}. Thanks for visit us.]]></c>
    End Sub

    ''' <summary>
    ''' XML tags decide where values are stored in saved files. Renaming a tag leaves older files'
    ''' values unread. Some tags differ from their property names, for example tos, smsTemplate and
    ''' SendSMS.
    ''' </summary>
    <XmlElement(elementname:="CustomerFilterColumn")>
    <TypeConverter(GetType(AccountFilterOptions)), Category("Filter Options")>
    <DisplayName("Customers filter column"), Description("Select Filter to search customer. Valid Options are title,code,mobile,email,company")>
    Public Property CustomerFilterColumn As String

    <XmlElement(elementname:="ItemFilterColumn")>
    <TypeConverter(GetType(ItemFilterOptions)), Category("Filter Options")>
    <DisplayName("Item filter column"), Description("Select Filter to search item. Valid Options are ItemName,code")>
    Public Property ItemFilterColumn As String


    <Category("Filter Options")>
    <XmlElement(elementname:="CustomerFilterMethod")>
    <DisplayName("Customer Filter Method")>
    Public Property CustomerFilterMethod As gbDgvComboColumn.SearchMethodEmum

    <Category("Filter Options")>
    <XmlElement(elementname:="ItemFilterMethod")>
    <DisplayName("Item Filter Method")>
    Public Property ITEMFILTERMETHOD As gbDgvComboColumn.SearchMethodEmum


    <Category("General Confiuration")>
    <DisplayName("After Save Task")>
    <XmlElement(elementname:="AFTERSAVETASK")> Public Property AFTERSAVETASK As AfterSaveTaskEnum
    <Category("Printing")>
    <XmlElement(elementname:="ReportPath")>
    <Description("Select Report File")>
    <Editor(GetType(Configurations.FileLocationEditor), GetType(Drawing.Design.UITypeEditor))>
    <DisplayName("Select Report File")> Public Property ReportPath As String
        Get
            Return _ReportPath
        End Get
        Set(ByVal value As String)
            ' Example: with EditMode True and a path the check rejects, _ReportPath keeps its
            ' previous value and no error is raised.
            If Me.EditMode Then
                If Me.CheckFormCompablity(value, Me.FormGUID) Then
                    _ReportPath = value
                End If
            Else
                _ReportPath = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is stored without a range check, so 0 or a negative count is kept as given.
    ''' </summary>
    <Category("General Confiuration")>
    <XmlElement(elementname:="PrintCopies")>
    <DisplayName("Print Copies")>
    Public Property PrintCopies As Integer

    <XmlElement(elementname:="CustInfoPopup")>
    <Category("General Features")>
    <DisplayName("Customer Info popup")>
    Public Property CustInfoPopup As YesNoEnum


    ''' <summary>
    ''' The value is a number of seconds, and the default is 5.
    ''' </summary>
    <XmlElement(elementname:="CustInfoPopupTimeOut")>
    <Category("General Features")>
    <DisplayName("Customer Info popup time out (seconds)")>
    Public Property CustInfoPopupTimeOut As Integer

    <DisplayName("Terms and conditions")>
    <Category("Printing")>
    <XmlElement(elementname:="tos")>
    <Editor(GetType(RichTextEditor), GetType(Drawing.Design.UITypeEditor))>
    Public Property TOS As String

    <DisplayName("Report title")>
    <XmlElement(elementname:="ReportTitle")>
    <Category("Printing")>
    Public Property ReportTitle As String

    <XmlElement(elementname:="smsTemplate")>
    <Category("SMS")>
    <DisplayName("SMS Template")>
    Public Property SMSTemplate As String

    ''' <summary>
    ''' The file tag is SendSMS, not the property name.
    ''' </summary>
    <Category("SMS")>
    <XmlElement(elementname:="SendSMS")>
    <DisplayName("Send SMS after new")>
    Public Property SmsAfterCreate As Boolean


#End Region

End Class
