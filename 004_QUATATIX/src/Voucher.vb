' Holds one voucher for data binding and storage: header fields, totals, five optional
' account/posting pairs, and lists of item lines and postings. Most setters go through
' OnPropertyChanged, which marks the row Modified when PkID is positive and Added otherwise, then
' raises PropertyChanged. Load fills the fields from the first row that Database.VoucherByPkId
' returns for the current PkID, so PkID must be set before calling it. InvoiceCalcs rebuilds the
' totals from ItemLines. SendToDB and Delete pass the object or its id to the database, then raise
' SendToDBCompleted with the id and a saved state.
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common.Common
<Serializable()>
Public Class Voucher
    Implements igbBusinessObject
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Derives the row state from PkID on every edit. For example, with PkID 0 each change leaves
    ''' Stat as Added, and with PkID 42 each change sets Modified. Because the Stat setter raises
    ''' its own event, one edit raises two PropertyChanged events: first "Stat", then the edited
    ''' property's name.
    ''' </summary>
    Private Sub OnPropertyChanged(ByVal propertyName As String)
        If Me.PkID > 0 Then
            Me.Stat = RowState.Modified
        Else
            Me.Stat = RowState.Added
        End If
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

    ''' <summary>
    ''' A new instance starts as Added, so it counts as unsaved until Load or an edit with a
    ''' positive PkID changes the state.
    ''' </summary>
    Private _stat As RowState = RowState.Added
    Public Property Stat() As RowState
        Get
            Return _stat
        End Get
        Set(value As RowState)
            _stat = value
            ' The event is raised here directly rather than through OnPropertyChanged, which sets
            ' Stat and would call this setter again without end.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Stat"))
        End Set
    End Property
    ''' <summary>
    ''' Plain auto-property with no notification; whether it is positive decides Modified versus
    ''' Added in OnPropertyChanged.
    ''' </summary>
    Public Property PkID As Integer

    Public Property FyID() As Integer?
    Public Property VcType() As gbData.Common.Common.VoucherEnum

    Private _BookId As Integer
    Public Property BookId As Integer
        Get
            Return _BookId
        End Get
        Set(value As Integer)
            _BookId = value
            ' Raises the event directly instead of through OnPropertyChanged, so changing BookId
            ' does not alter Stat.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("BookId"))
        End Set
    End Property

    Private _SerialNumber As Long
    Public Property SerialNumber As Long
        Get
            Return _SerialNumber
        End Get
        Set(value As Long)
            _SerialNumber = value
            OnPropertyChanged("SerialNumber")
        End Set
    End Property

    Private _VCNumber As String
    Public Property VCNumber As String
        Get
            Return _VCNumber
        End Get
        Set(value As String)
            _VCNumber = value
            OnPropertyChanged("VCNumber")
        End Set
    End Property

    Private _VcDate As Date
    Public Property VcDate As Date
        Get
            Return _VcDate
        End Get
        Set(value As Date)
            _VcDate = value
            OnPropertyChanged("VcDate")
        End Set
    End Property

    Public Property UserId() As Integer

    Private _SubTotal As Decimal
    Public Property SubTotal As Decimal
        Get
            Return _SubTotal
        End Get
        Set(value As Decimal)
            _SubTotal = value
            OnPropertyChanged("SubTotal")

        End Set
    End Property

    Private _TaxAmount As Decimal
    Public Property TaxAmount As Decimal
        Get
            Return _TaxAmount
        End Get
        Set(value As Decimal)
            _TaxAmount = value
            OnPropertyChanged("TaxAmount")

        End Set
    End Property

    Private _roundedOff As Decimal
    Public Property roundedOff As Decimal
        Get
            Return _roundedOff
        End Get
        Set(value As Decimal)
            _roundedOff = value
            ' Recomputes the grand total by writing the backing field, so no "gtotal" notification
            ' is raised for it. For example, SubTotal 100, TaxAmount 18 and roundedOff 0.5 give
            ' gtotal 118.5. SubTotal and TaxAmount must already hold their final values, or the
            ' sum uses stale ones.
            _gtotal = _SubTotal + _TaxAmount + _roundedOff
            OnPropertyChanged("roundedOff")
        End Set
    End Property

    Private _gtotal As Decimal
    Public Property gtotal As Decimal
        Get
            Return _gtotal
        End Get
        Set(value As Decimal)
            _gtotal = value
            OnPropertyChanged("gtotal")
        End Set
    End Property

    Private _remark As String = ""
    Public Property remark As String
        Get
            Return _remark
        End Get
        Set(value As String)
            _remark = value
            OnPropertyChanged("remark")
        End Set
    End Property

    ''' <summary>
    ''' This integer flag, like JobStatus, isDelivered and PR_Period below, starts at 1 rather than
    ''' 0 until it is set.
    ''' </summary>
    Private _isCancelled As Integer = 1
    Public Property isCancelled As Integer
        Get
            Return _isCancelled
        End Get
        Set(value As Integer)
            _isCancelled = value
            OnPropertyChanged("isCancelled")
        End Set
    End Property

    Private _JobStatus As Integer = 1
    Public Property JobStatus As Integer
        Get
            Return _JobStatus
        End Get
        Set(value As Integer)
            _JobStatus = value
            OnPropertyChanged("JobStatus")
        End Set
    End Property

    Private _Priority As gbData.Common.Common.priorityEnum = gbData.Common.Common.priorityEnum.Normal
    Public Property Priority As gbData.Common.Common.priorityEnum
        Get
            Return _Priority
        End Get
        Set(value As gbData.Common.Common.priorityEnum)
            _Priority = value
            OnPropertyChanged("Priority")
        End Set
    End Property

    Private _DeliveryDate As Date
    Public Property DeliveryDate As Date
        Get
            Return _DeliveryDate
        End Get
        Set(value As Date)
            _DeliveryDate = value
            OnPropertyChanged("DeliveryDate")
        End Set
    End Property
    Private _TrialDate As Date
    Public Property TrialDate As Date
        Get
            Return _TrialDate
        End Get
        Set(value As Date)
            _TrialDate = value
            OnPropertyChanged("TrialDate")
        End Set
    End Property
    ''' <summary>
    ''' Auto-property, so setting it neither raises PropertyChanged nor changes Stat, unlike the
    ''' other dates.
    ''' </summary>
    Public Property DeliveredDate As Date

    Private _isDelivered As Integer = 1
    Public Property isDelivered As Integer
        Get
            Return _isDelivered
        End Get
        Set(value As Integer)
            _isDelivered = value
            OnPropertyChanged("isDelivered")
        End Set
    End Property

    ''' <summary>
    ''' Load fills mobile from the "contact" column.
    ''' </summary>
    Public Property Address As String = ""
    Public Property mobile As String = ""

    ''' <summary>
    ''' Each of the five account ids is nullable. Its posting object is created with the instance,
    ''' so the posting is not Nothing even when the id is.
    ''' </summary>
    Public Property A_AccID() As Nullable(Of Integer)
    Public Property A_Posting() As New VoucherPosting
    Public Property B_AccID() As Nullable(Of Integer)
    Public Property B_Posting() As New VoucherPosting
    Public Property C_AccID() As Nullable(Of Integer)
    Public Property C_Posting() As New VoucherPosting
    Public Property D_AccID() As Nullable(Of Integer)
    Public Property D_Posting() As New VoucherPosting
    Public Property E_AccID() As Nullable(Of Integer)
    Public Property E_Posting() As New VoucherPosting
    ''' <summary>
    ''' The item line and posting collections are also created with the instance, so the sums below
    ''' run on empty lists rather than Nothing and yield zero.
    ''' </summary>
    Public Property ItemLines() As New VoucherItemBL
    Public Property TaxPostings() As New VoucherPostingBL
    Public Property SalesPostings() As New VoucherPostingBL
    Public Property SundryPostings() As New VoucherPostingBL
    Public Property ReceiptsPostings() As New VoucherPostingBL

    Public Property ItemName As String

    Private _PR_Period As Integer = 1
    Public Property PR_Period() As Integer
        Get
            Return _PR_Period
        End Get
        Set(value As Integer)
            _PR_Period = value
            OnPropertyChanged("PR_Period")
        End Set
    End Property

    Private _PR_ST_Date As Date
    Public Property PR_ST_Date() As Date
        Get
            Return _PR_ST_Date
        End Get
        Set(value As Date)
            _PR_ST_Date = value
            OnPropertyChanged("PR_ST_Date")
        End Set
    End Property

    Private _PR_TO_Date As Date
    Public Property PR_TO_Date() As Date
        Get
            Return _PR_TO_Date
        End Get
        Set(value As Date)
            _PR_TO_Date = value
            OnPropertyChanged("PR_TO_Date")
        End Set
    End Property

    Private _PR_PeriodType As gbData.Common.Common.PR_PeriodTypeEnum = gbData.Common.Common.PR_PeriodTypeEnum.Custom
    Public Property PR_PeriodType() As gbData.Common.Common.PR_PeriodTypeEnum
        Get
            Return _PR_PeriodType
        End Get
        Set(value As gbData.Common.Common.PR_PeriodTypeEnum)
            _PR_PeriodType = value
            OnPropertyChanged("PR_PeriodType")
        End Set
    End Property
    Public Property PriceList As Nullable(Of Integer) = Nothing



    Public Sub InvoiceCalcs()
        ' All three totals are summed from the item lines, and an empty list gives zero for each.
        ' The grand total adds roundedOff to the line totals, as the roundedOff setter does.
        Me.SubTotal = Me.ItemLines.Sum(Function(VoucherItem) VoucherItem.SubAmount)
        Me.TaxAmount = Me.ItemLines.Sum(Function(VoucherItem) VoucherItem.TaxAmount)
        Me.gtotal = Me.ItemLines.Sum(Function(VoucherItem) VoucherItem.lineTotal) + Me.roundedOff
    End Sub

    ''' <summary>
    ''' Despite its name, this adds up the dr values across SundryPostings rather than counting
    ''' rows. It has no declared type, so the sum comes back as Object.
    ''' </summary>
    ReadOnly Property SundryPostingsDebitCount
        Get
            Return Me.SundryPostings.Sum(Function(s) s.dr)
        End Get
    End Property

    ReadOnly Property SundryPostingsCreditCount
        Get
            ' Adds up the Cr values in the same way.
            Return Me.SundryPostings.Sum(Function(s) s.Cr)
        End Get
    End Property
    ReadOnly Property SundryPostingsAmountCount
        Get
            Return Me.SundryPostings.Sum(Function(s) s.amount)
        End Get
    End Property
    ''' <summary>
    ''' Total quantity over all item lines; it is zero when there are none.
    ''' </summary>
    ReadOnly Property QntTotal() As Decimal
        Get
            Return Me.ItemLines.Sum(Function(invoiceitem) invoiceitem.qnt)
        End Get
    End Property

    ''' <summary>
    ''' Reads only Rows(0), so the table must hold a row for PkID. An empty result throws on the
    ''' first field access.
    ''' </summary>
    Public Sub Load(ByRef Database As QUATATIX.bradeRix.gbDatabase) Implements igbBusinessObject.Load

        Dim invCr As DataTable = Database.VoucherByPkId(PkID)
        ' Set first, but each later setter that goes through OnPropertyChanged derives Stat again
        ' from PkID. It stays Modified only because a loaded PkID is expected to be positive.
        Me.Stat = gbData.Common.Common.RowState.Modified

        Me.FyID = CInt(invCr.Rows(0).Item("FyID"))
        Me.VcType = invCr.Rows(0).Item("VcType")
        Me.BookId = invCr.Rows(0).Item("BookId")
        Me.SerialNumber = invCr.Rows(0).Item("SerialNumber")
        Me.VCNumber = invCr.Rows(0).Item("VCNumber")
        Me.VcDate = invCr.Rows(0).Item("VcDate")
        Me.UserId = invCr.Rows(0).Item("UserId")
        Me.SubTotal = CDec(invCr.Rows(0).Item("SubTotal"))
        Me.TaxAmount = CDec(invCr.Rows(0).Item("TaxAmount"))
        ' Runs after SubTotal and TaxAmount are loaded, so the roundedOff setter sums the stored
        ' values. The next line then replaces that result with the stored gtotal.
        Me.roundedOff = CDec(invCr.Rows(0).Item("roundedOff"))
        Me.gtotal = CDec(invCr.Rows(0).Item("gtotal"))

        ' A null remark column leaves the current value unchanged, which starts as an empty
        ' string.
        If Not IsDBNull(invCr.Rows(0).Item("remark")) Then
            remark = invCr.Rows(0).Item("remark")
        End If
        Me.isCancelled = CInt(invCr.Rows(0).Item("isCancelled"))
        Me.JobStatus = CInt(invCr.Rows(0).Item("JobStatus"))
        ' The column is converted to Integer and then implicitly to the priority enum.
        Me.Priority = CInt(invCr.Rows(0).Item("priority"))
        Me.Address = invCr.Rows(0).Item("Address")
        Me.mobile = invCr.Rows(0).Item("contact")
        Me.DeliveryDate = invCr.Rows(0).Item("DeliveryDate")
        Me.TrialDate = invCr.Rows(0).Item("TrialDate")
        Me.DeliveredDate = invCr.Rows(0).Item("DeliveredDate")
        Me.isDelivered = invCr.Rows(0).Item("isDelivered")

        ' DBNull maps to Nothing; otherwise the value is converted to Integer and wrapped as
        ' Integer?. Only the ids are loaded; the matching posting objects are left untouched.
        A_AccID = If(IsDBNull(invCr.Rows(0).Item("A_AccID")), Nothing, CType(CInt(invCr.Rows(0).Item("A_AccID")), Integer?))
        B_AccID = If(IsDBNull(invCr.Rows(0).Item("B_AccID")), Nothing, CType(CInt(invCr.Rows(0).Item("B_AccID")), Integer?))
        C_AccID = If(IsDBNull(invCr.Rows(0).Item("C_AccID")), Nothing, CType(CInt(invCr.Rows(0).Item("C_AccID")), Integer?))
        D_AccID = If(IsDBNull(invCr.Rows(0).Item("D_AccID")), Nothing, CType(CInt(invCr.Rows(0).Item("D_AccID")), Integer?))
        E_AccID = If(IsDBNull(invCr.Rows(0).Item("E_AccID")), Nothing, CType(CInt(invCr.Rows(0).Item("E_AccID")), Integer?))

        Me.PR_Period = invCr.Rows(0).Item("PR_Period")
        Me.PR_ST_Date = invCr.Rows(0).Item("PR_ST_Date")
        Me.PR_TO_Date = invCr.Rows(0).Item("PR_TO_Date")
        ' The table is disposed only after every field has been copied out of it.
        invCr.Dispose()
    End Sub


    Public Function TaxSumByTaxID(ByVal tid As Integer) As Double

        ' Only lines whose taxId equals tid are summed; no match gives 0. The Decimal result is
        ' converted to Double on return.
        Dim taxSum As Decimal = Me.ItemLines.Where(Function(d) d.taxId = tid).Sum(Function(c) c.TaxAmount)
        Return Convert.ToDouble(taxSum)

    End Function


    Public Function SalesSumByRevenueAccID(ByVal sid As Integer) As Double

        ' Adds the SubAmount of lines whose DefaultRevenueAcc equals sid and returns the total as
        ' a Double; no match gives 0.
        Dim salesSum As Double = Me.ItemLines.Where(Function(d) d.DefaultRevenueAcc = sid).Sum(Function(c) c.SubAmount)
        Return salesSum

    End Function
    Public Property PriviousStat As RowState Implements igbBusinessObject.PriviousStat

    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted
    Public Sub SendToDB(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.SendToDB
        ' The state is captured before the database call, so the event reports what the object was
        ' (Added or Modified) whatever the call then does to Stat.
        Me.PriviousStat = Me.Stat
        Database.VoucherSendToDB(Me)
        ' PkID is read after VoucherSendToDB, so any id the database call assigns is what
        ' listeners receive.
        RaiseEvent SendToDBCompleted(Me.PkID, PriviousStat)
    End Sub

    Public Sub Delete(ByRef DB As gbData.gbDatabase) Implements igbBusinessObject.Delete
        ' Stat is set to Deleted before PriviousStat copies it, so this event reports Deleted.
        ' SendToDB instead reports the state from before the save.
        Me.Stat = RowState.Deleted
        Me.PriviousStat = Me.Stat
        DB.VoucherDelete(Me.PkID)
        RaiseEvent SendToDBCompleted(Me.PkID, PriviousStat)
    End Sub

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase, ByRef MasterUID As gbData.Common.Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub
End Class
