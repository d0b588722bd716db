' Company profile business object for data binding and saving through gbDatabase. Setters with
' backing fields store the value and raise PropertyChanged under the property's name, so bound
' controls refresh; cntID and Culture raise it only when the value differs from the last one
' assigned. OverrideCurrentCulture pushes Culture, currencySymbol and DateFormat onto the current
' thread's formatting, so those should be set first. SendToDB passes the object to CompanyEToDB,
' then raises SendToDBCompleted.
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common
Imports System.ComponentModel
Imports System.Globalization
Imports System.Threading

Public Class company
    Implements INotifyPropertyChanged
    Implements igbBusinessObject
    Implements System.ComponentModel.IEditableObject
    ''' <summary>
    ''' A new object starts Inactive with key 0.
    ''' </summary>
    Public Sub New()
        Stat = RowState.Inactive
        Me.PkID = 0
    End Sub

    ''' <summary>
    ''' Text fields start empty rather than Nothing, so a fresh object's string properties read as
    ''' empty.
    ''' </summary>
    Private _title As String = ""
    Private _Address As String = ""
    Private _Contact As String = ""
    Private _Email As String = ""
    Private _Website As String = ""
    Private _taxRegNum As String = ""
    Private _currencySymbol As String = ""
    Private _currencyFormalName As String = ""
    Private _currencyDecimalPortion As String = ""
    ''' <summary>
    ''' Until assigned, CurrentDate holds Date's default, 1/1/0001.
    ''' </summary>
    Private _CurrentDate As Date

    Public Property Stat As RowState
    Public Property PkID As Long

    Public Property Title As String
        Get
            Return _title
        End Get
        Set(value As String)
            _title = value
            NotifyPropertyChanged("Title")
        End Set
    End Property

    Public Property Address As String
        Get
            Return _Address
        End Get
        Set(value As String)
            _Address = value
            NotifyPropertyChanged("Address")
        End Set
    End Property

    Public Property Contact As String
        Get
            Return _Contact
        End Get
        Set(value As String)
            _Contact = value
            NotifyPropertyChanged("Contact")
        End Set
    End Property

    Public Property Email As String
        Get
            Return _Email
        End Get
        Set(value As String)
            _Email = value
            NotifyPropertyChanged("Email")
        End Set
    End Property

    Public Property Website As String
        Get
            Return _Website
        End Get
        Set(value As String)
            _Website = value
            NotifyPropertyChanged("Website")
        End Set
    End Property

    Public Property taxRegNum As String
        Get
            Return _taxRegNum
        End Get
        Set(value As String)
            _taxRegNum = value
            NotifyPropertyChanged("taxRegNum")
        End Set
    End Property

    Public Property currencySymbol As String
        Get
            Return _currencySymbol
        End Get
        Set(value As String)
            _currencySymbol = value
            NotifyPropertyChanged("currencySymbol")
        End Set
    End Property

    Public Property currencyFormalName As String
        Get
            Return _currencyFormalName
        End Get
        Set(value As String)
            _currencyFormalName = value
            NotifyPropertyChanged("currencyFormalName")
        End Set
    End Property

    Public Property currencyDecimalPortion As String
        Get
            Return _currencyDecimalPortion
        End Get
        Set(value As String)
            _currencyDecimalPortion = value
            NotifyPropertyChanged("currencyDecimalPortion")
        End Set
    End Property

    Public Property CurrentDate As Date
        Get
            Return _CurrentDate
        End Get
        Set(value As Date)
            _CurrentDate = value
            NotifyPropertyChanged("CurrentDate")
        End Set
    End Property

    ''' <summary>
    ''' PrvCnid mirrors the last stored cntID, and the setter compares against it; both start at 0,
    ''' so assigning 0 to a new object raises no PropertyChanged.
    ''' </summary>
    Private PrvCnid As Integer
    Private _cntID As Integer = 0

    Public Property cntID As Integer
        Get
            Return _cntID
        End Get
        Set(value As Integer)
            If Not (PrvCnid = value) Then
                _cntID = value
                PrvCnid = value
                NotifyPropertyChanged("cntID")
            End If
        End Set
    End Property

    Public Property ActiveFyID As Integer
    ''' <summary>
    ''' PrvCulture starts as Nothing while _Culture starts as the thread's culture name, such as
    ''' "en-US". The setter compares with PrvCulture, so a first assignment of "en-US" still raises
    ''' PropertyChanged. A first assignment of "" does not, because VB treats Nothing as equal to
    ''' "".
    ''' </summary>
    Private PrvCulture As String
    Private _Culture As String = Thread.CurrentThread.CurrentCulture.Name

    Public Property Culture As String
        Get
            Return _Culture
        End Get
        Set(value As String)
            If PrvCulture <> value Then
                PrvCulture = value
                _Culture = value
                NotifyPropertyChanged("Culture")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh CultureInfo from Culture, which is writable, so its currency symbol and short
    ''' date pattern can then be overridden. An unknown culture name makes the constructor throw,
    ''' and a DateFormat left as Nothing makes the pattern assignment throw.
    ''' </summary>
    Public Sub OverrideCurrentCulture()
        Thread.CurrentThread.CurrentCulture = New CultureInfo(Culture)
        ' The appended space turns a symbol like "Rs" into "Rs ", separating it from the digits
        ' when the culture places the symbol first.
        Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencySymbol = currencySymbol & " "
        Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern = DateFormat
    End Sub

    Private _DateFormat As String

    Public Property DateFormat As String
        Get
            Return _DateFormat
        End Get
        Set(value As String)
            _DateFormat = value
            NotifyPropertyChanged("DateFormat")
        End Set
    End Property

    Public Property logo As String
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' The strings passed by the setters must match the property names exactly for bound controls
    ''' to react.
    ''' </summary>
    Public Sub NotifyPropertyChanged(ByVal prop As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(prop))
    End Sub

    Public Property PriviousStat As RowState Implements igbBusinessObject.PriviousStat
    Public Event SendToDBCompleted(ByVal pkID As Long, ByVal pstax As RowState) Implements igbBusinessObject.SendToDBCompleted
    Public Sub BeginEdit() Implements IEditableObject.BeginEdit

    End Sub

    Public Sub CancelEdit() Implements IEditableObject.CancelEdit

    End Sub

    Public Sub EndEdit() Implements IEditableObject.EndEdit

    End Sub

    ''' <summary>
    ''' Stat is copied to PriviousStat before CompanyEToDB runs, so the completed event carries the
    ''' pre-save row state together with PkID as read after the save.
    ''' </summary>
    Public Sub SendToDB(ByRef Database As gbDatabase) Implements igbBusinessObject.SendToDB
        PriviousStat = Stat
        Database.CompanyEToDB(Me)
        RaiseEvent SendToDBCompleted(PkID, PriviousStat)
    End Sub

    Public Sub Load(ByRef Database As gbDatabase) Implements igbBusinessObject.Load

    End Sub

    Public Sub SendToDB(ByRef Database As gbDatabase, ByRef MasterUID As Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub

    Public Sub Delete(ByRef DB As gbDatabase) Implements igbBusinessObject.Delete

    End Sub
End Class
