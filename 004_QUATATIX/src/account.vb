' Holds one account record for data binding and database round trips. Some setters raise
' PropertyChanged so bound views refresh, while auto-properties change silently. Load fills the
' object and its opening-balance posting from two reads keyed by PkId. SendToDB writes the account
' and then that posting. SendToDB and Delete both raise SendToDBCompleted, passing the state the
' object had before the call, only after their database calls return.
Imports System.ComponentModel
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common
Imports QUATATIX.bradeRix.Common.Common
Public Class account
    Implements INotifyPropertyChanged, igbBusinessObject


    Public Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' The name passed must match the property name exactly, or bound controls listening for that
    ''' property will not refresh.
    ''' </summary>
    Public Sub NotifyPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

    End Sub

#Region "Dont Change  These Propperties"


    ''' <summary>
    ''' Stat is an auto-property with no notification, so changing it does not update bound views.
    ''' Load sets it to UpdateRow and Delete sets it to Deleted.
    ''' </summary>
    Public Property Stat As RowState
    Private _PkId As Long
    ''' <summary>
    ''' PkId is the key that Load, SendToDB and Delete all pass to the database, so it must be set
    ''' before any of them is called.
    ''' </summary>
    Public Property PkId As Long
        Set(value As Long)
            _PkId = value
            NotifyPropertyChanged("PkId")
        End Set
        Get
            Return _PkId
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Code, like the other auto-properties here, raises no PropertyChanged. A binding to it will
    ''' not see changes made in code.
    ''' </summary>
    Public Property code As String
    Private _acctype As Integer
    Public Property acctype As Integer
        Get
            Return _acctype
        End Get
        Set(value As Integer)
            _acctype = value
            NotifyPropertyChanged("acctype")
        End Set
    End Property


    ''' <summary>
    ''' These initial values are what a new account starts with. Load overwrites them only when the
    ''' matching column is not DBNull, so a null catid in the row leaves catid at 1.
    ''' </summary>
    Public Property catid As Integer = 1
    Public Property gender As GenderEnum = GenderEnum.Female
    Public Property honorific As HonorificsEum = HonorificsEum.mr
    Public Property maritalstatus As MaritalStatusEnum = MaritalStatusEnum.SinglePerson
    ''' <summary>
    ''' Stays Nothing unless Load finds a non-null dob column, which it converts with CDate.
    ''' </summary>
    Public Property dob As Nullable(Of DateTime) = Nothing

    Public Property CountryId As Integer
    Public Property StateId As Integer

    Public Property CityId As Integer

    Public Property imageid As String = ""

    Private _title As String = String.Empty
    Public Property title As String
        Set(value As String)
            _title = value
            NotifyPropertyChanged("title")
        End Set
        Get
            Return _title
        End Get
    End Property

    Private _Company As String
    Public Property Company As String
        Set(value As String)
            _Company = value
            NotifyPropertyChanged("Company")
        End Set
        Get
            Return _Company
        End Get
    End Property
    Private _address As String
    Public Property address As String
        Set(value As String)
            _address = value
            NotifyPropertyChanged("address")
        End Set
        Get
            Return _address
        End Get
    End Property
    Private _contact As String
    Public Property contact As String
        Set(value As String)
            _contact = value
            NotifyPropertyChanged("contact")
        End Set
        Get
            Return _contact
        End Get
    End Property
    Private _mobile As String
    Public Property mobile As String
        Set(value As String)
            _mobile = value
            NotifyPropertyChanged("mobile")
        End Set
        Get
            Return _mobile
        End Get
    End Property
    Private _email As String
    Public Property email As String
        Set(value As String)
            _email = value
            NotifyPropertyChanged("email")
        End Set
        Get
            Return _email
        End Get
    End Property

    Public Property remark As String = ""

    Private _Custom1 As String = ""
    Private _Custom2 As String = ""
    Private _Custom3 As String = ""
    Private _Custom4 As String = ""
    Private _Custom5 As String = ""
    Public Property Custom1 As String
        Set(value As String)
            _Custom1 = value
            NotifyPropertyChanged("Custom1")
        End Set
        Get
            Return _Custom1
        End Get
    End Property
    Public Property Custom2 As String
        Set(value As String)
            _Custom2 = value
            NotifyPropertyChanged("Custom2")
        End Set
        Get
            Return _Custom2
        End Get
    End Property
    Public Property Custom3 As String
        Set(value As String)
            _Custom3 = value
            NotifyPropertyChanged("Custom3")
        End Set
        Get
            Return _Custom3
        End Get
    End Property
    Public Property Custom4 As String
        Set(value As String)
            _Custom4 = value
            NotifyPropertyChanged("Custom4")
        End Set
        Get
            Return _Custom4
        End Get
    End Property
    Public Property Custom5 As String
        Set(value As String)
            _Custom5 = value
            NotifyPropertyChanged("Custom5")
        End Set
        Get
            Return _Custom5
        End Get
    End Property

    ''' <summary>
    ''' The constructor sets Enabled again. Load always overwrites it from StatusTag without a null
    ''' check.
    ''' </summary>
    Public Property StatusTag As StatusEnum = StatusEnum.Enabled

    Public Property AllowedDiscount As Double
    Public Property CreditLimit As Double
    Public Property CreditDays As Integer
    Public Property MngBB As Boolean
    Public Property preferred_PL_ID As Integer = 0
    Public Property TaxRate As Double
    Public Property TaxClassID As Integer

    Private _BankName As String
    Public Property BankName As String
        Set(value As String)
            _BankName = value
            NotifyPropertyChanged("BankName")
        End Set
        Get
            Return _BankName
        End Get
    End Property
    Private _BankAccountNumber As String
    Public Property BankAccountNumber As String
        Set(value As String)
            _BankAccountNumber = value
            NotifyPropertyChanged("BankAccountNumber")
        End Set
        Get
            Return _BankAccountNumber
        End Get
    End Property
    Private _BankCode As String
    Public Property BankCode As String
        Set(value As String)
            _BankCode = value
            NotifyPropertyChanged("BankCode")
        End Set
        Get
            Return _BankCode
        End Get
    End Property
    Public Property PartyTaxRegNum As String

    Public Property CreatedBy As Integer
    Public Property CreationDate As Date
    Public Property EditedBy As Integer
    Public Property EditedDate As Date
    Public Property BankID As Integer


    Public Property GroupNature As AccTypes.GroupNatureEnum
    Private _EnableCheckPrinting As Integer
    Public Property EnableCheckPrinting As Integer
        Set(value As Integer)
            _EnableCheckPrinting = value
            NotifyPropertyChanged("EnableCheckPrinting")
        End Set
        Get
            Return _EnableCheckPrinting
        End Get
    End Property
    ''' <summary>
    ''' Starts at 1 for new accounts. Load assigns the isDefault column directly, so a DBNull there
    ''' would fail the conversion.
    ''' </summary>
    Public Property isDefault As Single = 1

    ''' <summary>
    ''' Title is checked first, so an account missing both title and type reports only the title
    ''' error with code 1. VB string equality treats Nothing as equal to String.Empty, so a title
    ''' set to Nothing fails too. An acctype of 0, the Integer default, counts as not chosen.
    ''' </summary>
    Public Sub Validate()
        If title = String.Empty Then Throw New gbException("Account title is required!", 1, "Title")
        If acctype = 0 Then Throw New gbException("Account type is required!", 2, "AccType")
    End Sub
    ''' <summary>
    ''' Each account gets its own posting instance, created before the constructor body runs, which
    ''' is why Sub New can set its fields straight away.
    ''' </summary>
    Public Property OpBalPost As New VoucherPosting
    Public Property ReadOnlyAcc As YesNoEnum = YesNoEnum.No

    ''' <summary>
    ''' The posting is marked as an opening-balance voucher with no voucher id, so a new account
    ''' saves its balance with VcId left as Nothing.
    ''' </summary>
    Sub New()
        StatusTag = StatusEnum.Enabled
        OpBalPost.VcType = VoucherEnum.OpeningBalance
        OpBalPost.VcId = Nothing
    End Sub
    Public Property PriviousStat As RowState Implements igbBusinessObject.PriviousStat
    ''' <summary>
    ''' Stat is captured before the writes so the completion event can report what kind of save this
    ''' was, whatever AccountToDB does to the object.
    ''' </summary>
    Public Sub SendToDB(ByRef Database As gbDatabase) Implements igbBusinessObject.SendToDB
        PriviousStat = Stat

        ' The account is written before the posting. Its AccId is copied from PkId only after
        ' AccountToDB returns, so any key that AccountToDB assigns to a new account reaches the
        ' posting. If either write throws, SendToDBCompleted is not raised.
        Database.AccountToDB(Me)
        OpBalPost.AccId = PkId
        Database.VoucherPostingUpdateToDB(OpBalPost)
        RaiseEvent SendToDBCompleted(PkId, PriviousStat)
    End Sub

    Public Event SendToDBCompleted(PkId As Long, PriviousStat As RowState) Implements igbBusinessObject.SendToDBCompleted

    ''' <summary>
    ''' Requires PkId to be set. acctype, title, StatusTag, isDefault, GroupNature and ReadOnly are
    ''' read without a DBNull check, so the row must hold values for them. Every other field keeps
    ''' its current value when its column is null.
    ''' </summary>
    Public Sub Load(ByRef Database As gbDatabase) Implements igbBusinessObject.Load
        Dim dr = Database.AccountSelectByID(PkId)
        If Not IsDBNull(dr("code")) Then code = dr("code")
        ' A loaded account is a stored row: a save updates it, and the forms delete only these.
        Stat = RowState.UpdateRow
        ' Setting acctype and the other notifying properties here raises PropertyChanged for each
        ' one, so bound views update during the load.
        acctype = dr("acctype")
        If Not IsDBNull(dr("catid")) Then catid = dr("catid")
        If Not IsDBNull(dr("gender")) Then gender = dr("gender")
        If Not IsDBNull(dr("honorific")) Then honorific = dr("honorific")
        If Not IsDBNull(dr("maritalstatus")) Then maritalstatus = dr("maritalstatus")
        title = dr("title")
        If Not IsDBNull(dr("address")) Then address = dr("address")
        If Not IsDBNull(dr("contact")) Then contact = dr("contact")
        If Not IsDBNull(dr("mobile")) Then mobile = dr("mobile")
        If Not IsDBNull(dr("email")) Then email = dr("email")
        If Not IsDBNull(dr("dob")) Then dob = CDate(dr("dob"))
        If Not IsDBNull(dr("imageid")) Then imageid = dr("imageid")
        If Not IsDBNull(dr("remark")) Then remark = dr("remark")
        If Not IsDBNull(dr("custom1")) Then Custom1 = dr("custom1")
        If Not IsDBNull(dr("Custom2")) Then Custom2 = dr("Custom2")
        If Not IsDBNull(dr("Custom3")) Then Custom3 = dr("Custom3")
        If Not IsDBNull(dr("Custom4")) Then Custom4 = dr("Custom4")
        If Not IsDBNull(dr("Custom5")) Then Custom5 = dr("Custom5")
        If Not IsDBNull(dr("CountryId")) Then CountryId = dr("CountryId")
        If Not IsDBNull(dr("StateId")) Then StateId = dr("StateId")
        If Not IsDBNull(dr("CityId")) Then CityId = dr("CityId")
        StatusTag = dr("StatusTag")
        If Not IsDBNull(dr("company")) Then Company = dr("company")
        isDefault = dr("isDefault")

        If Not IsDBNull(dr("AllowedDiscount")) Then AllowedDiscount = dr("AllowedDiscount")
        If Not IsDBNull(dr("CreditLimit")) Then CreditLimit = dr("CreditLimit")
        If Not IsDBNull(dr("CreditDays")) Then CreditDays = dr("CreditDays")
        If Not IsDBNull(dr("MngBB")) Then MngBB = dr("MngBB")
        If Not IsDBNull(dr("preferred_PL_ID")) Then preferred_PL_ID = dr("preferred_PL_ID")
        If Not IsDBNull(dr("TaxClassID")) Then TaxClassID = dr("TaxClassID")
        If Not IsDBNull(dr("TaxRate")) Then TaxRate = dr("TaxRate")
        If Not IsDBNull(dr("EnableCheckPrinting")) Then EnableCheckPrinting = dr("EnableCheckPrinting")

        If Not IsDBNull(dr("BankName")) Then BankName = dr("BankName")
        If Not IsDBNull(dr("BankAccountNumber")) Then BankAccountNumber = dr("BankAccountNumber")
        If Not IsDBNull(dr("BankCode")) Then BankCode = dr("BankCode")
        If Not IsDBNull(dr("PartyTaxRegNum")) Then PartyTaxRegNum = dr("PartyTaxRegNum")

        If Not IsDBNull(dr("CreatedBy")) Then CreatedBy = dr("CreatedBy")
        If Not IsDBNull(dr("CreationDate")) Then CreationDate = dr("CreationDate")
        If Not IsDBNull(dr("EditedBy")) Then EditedBy = dr("EditedBy")
        If Not IsDBNull(dr("EditedDate")) Then EditedDate = dr("EditedDate")


        GroupNature = dr("GroupNature")
        ReadOnlyAcc = dr("ReadOnly")

        ' The balance row is read by the same PkId. Its columns are assigned without null checks,
        ' except VcId, which stays as the constructor left it (Nothing) when the column is null.
        Dim drBal = Database.VoucherPostingGetBalance(PkId)

        With OpBalPost
            ' Marked Modified so that the next SendToDB passes it to VoucherPostingUpdateToDB as
            ' an existing posting, not a new one.
            .Stat = RowState.Modified
            .PkID = drBal("PKID")
            .FyID = drBal("FyID")
            .PostType = drBal("PostType")
            .VcType = drBal("VcType")
            .VcDate = drBal("VcDate")
            If Not IsDBNull(drBal("VcId")) Then .VcId = drBal("VcId")
            .VcLineID = drBal("VcLineID")
            .AccId = drBal("AccId")
            .amount = drBal("amount")
        End With

    End Sub
    ''' <summary>
    ''' Stat is set to Deleted before it is copied, so listeners of SendToDBCompleted receive
    ''' Deleted as the previous state. Only AccountDeleteByID is called, and the opening-balance
    ''' posting is not sent anywhere here.
    ''' </summary>
    Public Sub Delete(ByRef DB As gbDatabase) Implements igbBusinessObject.Delete
        Stat = RowState.Deleted

        PriviousStat = Stat
        DB.AccountDeleteByID(PkId)
        RaiseEvent SendToDBCompleted(PkId, PriviousStat)

    End Sub
    Public Sub SendToDB(ByRef Database As gbDatabase, ByRef MasterUID As Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB


    End Sub


End Class
