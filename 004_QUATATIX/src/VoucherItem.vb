' Holds one voucher line as a bindable, editable business object. Every property with an explicit
' body reads and writes a field of the nested Data structure held in CurrentData, then raises
' PropertyChanged so bound views refresh. Setting price, quantity, discount rate or tax rate
' reruns CalcLineTotal, which rewrites the sub-amount, tax and line total through their own
' notifying setters. BeginEdit, CancelEdit and EndEdit snapshot and restore CurrentData by value.
' SendToDB writes the line through gbDatabase, then pushes its process, attachment and measurement
' children, each stamped with the line's voucher id and key.
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common.Common
Imports QUATATIX.bradeRix


<Serializable()> _
Public Class VoucherItem
    Implements INotifyPropertyChanged
    Implements IEditableObject
    Implements igbBusinessObject
    ''' <summary>
    ''' Each assignment here lands in the default Data value already held in CurrentData. The three
    ''' child collections start empty rather than Nothing, so Copy and SendToDB can iterate them
    ''' straight away.
    ''' </summary>
    Public Sub New()
        Stat = RowState.Insert

        ProcessCol = New VoucherItemProcessBL
        attachments = New VoucherItemAttachmentBL
        MeasurementProfile = New VoucherItemMsrBL
        isCompleted = ProcessStatusEnum.UnderProcess
        TrialDone = 2
    End Sub

    ''' <summary>
    ''' Backing store for every property that has an explicit getter and setter. Auto-properties
    ''' such as msrFrmID, CustId, TrialDate and TrialDone keep their own backing fields, so
    ''' BeginEdit and CancelEdit neither save nor restore them.
    ''' </summary>
    Public CurrentData As Data

    ''' <summary>
    ''' Builds an unsaved duplicate of this line. The clone is marked Insert, its PkID is reset to 0
    ''' and it gets deep-copied child collections. MsrBookID, isUrgent and DelDuration are not
    ''' assigned, so the clone keeps their defaults.
    ''' </summary>
    Public Function Copy() As VoucherItem
        Dim Res As New VoucherItem
        With Res
            .Stat = RowState.Insert
            .PkID = Nothing
            .FyId = Me.FyId
            .VcType = Me.VcType
            .VoucherId = Me.VoucherId
            .VoucherDate = Me.VoucherDate
            .ItemName = Me.ItemName
            .ItemId = Me.ItemId

            .UnitName = Me.UnitName
            .UnitId = Me.UnitId
            ' Setting price, discRate, taxrate and qnt each reruns CalcLineTotal on the clone, so
            ' its totals are recomputed from the copied values rather than copied.
            .price = Me.price

            .isService = Me.isService

            .TaxClassID = Me.TaxClassID
            .taxId = Me.taxId
            .taxrate = Me.taxrate
            ' This value does not survive: setting discRate and qnt just below reruns
            ' CalcLineTotal and overwrites TaxAmount.
            .TaxAmount = Me.TaxAmount
            .discRate = Me.discRate
            .discAmunt = Me.discAmunt
            .qnt = Me.qnt

            .LineSr = Me.LineSr
            .remark = Me.remark
            .TaxClass = Me.TaxClass
            .TaxName = Me.TaxName
            .isCompleted = Me.isCompleted
            .msrFrmID = Me.msrFrmID

            .isDelivered = Me.isDelivered
            .DeliveredDate = Me.DeliveredDate
            .DeliveryDate = Me.DeliveryDate
            .CustId = Me.CustId
            .CustInfo = Me.CustInfo
            ' CopyToBL fills the empty collections that the clone's constructor created, so the
            ' clone does not share child lists with this line.
            Me.attachments.CopyToBL(.attachments)
            Me.MeasurementProfile.CopyToBL(.MeasurementProfile)
            Me.ProcessCol.CopyToBl(.ProcessCol)

            ' The process list is copied, but the clone starts with no current process selected.
            .CurrentProcessId = Nothing
            .CurrentProcessName = ""

            .TrialDate = Me.TrialDate
            .TrialDone = Me.TrialDone

            .DefaultRevenueAccName = Me.DefaultRevenueAccName
            .DefaultRevenueAcc = Me.DefaultRevenueAcc
            .DefaultExpenseAcc = Me.DefaultExpenseAcc
            .DefaultExpenseAccName = Me.DefaultExpenseAccName
            .PriviousStat = RowState.Insert
        End With
        Return Res
    End Function

    ''' <summary>
    ''' Every notifying setter calls this after writing its field, with this object as sender.
    ''' </summary>
    Private Sub PropertyChanged(ByVal propertyName As String)
        RaiseEvent OnPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    Public Property Stat() As RowState
        Get
            Return CurrentData.Stat
        End Get
        Set(ByVal value As RowState)
            CurrentData.Stat = value
            PropertyChanged("Stat")
        End Set
    End Property

    Public Property PkID() As Long
        Get
            Return CurrentData.PkID
        End Get
        Set(ByVal pValue As Long)
            CurrentData.PkID = pValue
            PropertyChanged("PkID")
        End Set
    End Property

    Public Property FyId() As Integer
        Get
            Return CurrentData.FyId
        End Get
        Set(ByVal pValue As Integer)
            CurrentData.FyId = pValue
            PropertyChanged("FyId")
        End Set
    End Property
    Public Property VcType() As VoucherEnum
        Get
            Return CurrentData.VcType
        End Get
        Set(ByVal pValue As VoucherEnum)
            CurrentData.VcType = pValue
            PropertyChanged("VcType")
        End Set
    End Property

    Public Property VoucherId() As Integer
        Get
            Return CurrentData.VoucherId
        End Get
        Set(ByVal pValue As Integer)
            CurrentData.VoucherId = pValue
            PropertyChanged("VoucherId")
        End Set
    End Property

    Public Property VoucherDate() As Date
        Get
            Return CurrentData.VoucherDate
        End Get
        Set(ByVal pValue As Date)
            CurrentData.VoucherDate = pValue
            PropertyChanged("VoucherDate")
        End Set
    End Property

    Public Property ItemName() As String
        Get
            Return CurrentData.ItemName
        End Get
        Set(ByVal pValue As String)
            CurrentData.ItemName = pValue
            PropertyChanged("ItemName")
        End Set
    End Property
    Public Property ItemId() As Integer
        Get
            Return CurrentData.ItemId
        End Get
        Set(ByVal pValue As Integer)
            ' Only a real change writes the field, notifies and raises ItemChanged, so reassigning
            ' the same item id triggers no listeners.
            If pValue <> CurrentData.ItemId Then
                CurrentData.ItemId = pValue
                PropertyChanged("ItemId")
                RaiseEvent ItemChanged(pValue)
            End If
        End Set
    End Property
    Public Property UnitName() As String
        Get
            Return CurrentData.UnitName
        End Get
        Set(ByVal pValue As String)
            CurrentData.UnitName = pValue
            PropertyChanged("UnitName")
        End Set
    End Property
    Public Property UnitId() As Integer
        Get
            Return CurrentData.UnitId
        End Get
        Set(ByVal pValue As Integer)
            CurrentData.UnitId = pValue
            PropertyChanged("UnitId")
        End Set
    End Property
    Public Property price() As Decimal
        Get
            Return CurrentData.price
        End Get
        Set(ByVal pValue As Decimal)
            CurrentData.price = pValue
            ' Totals are recalculated before this property's own change is raised, so a listener
            ' reacting to price already sees the new lineTotal.
            CalcLineTotal()
            PropertyChanged("price")
        End Set
    End Property

    Public Property isService() As Integer
        Get
            Return CurrentData.isService
        End Get
        Set(ByVal pValue As Integer)
            CurrentData.isService = pValue
            PropertyChanged("isService")
        End Set
    End Property

    Public Property TaxClassID() As Integer
        Get
            Return CurrentData.TaxClassID
        End Get
        Set(ByVal pValue As Integer)
            CurrentData.TaxClassID = pValue
            PropertyChanged("TaxClassID")
        End Set
    End Property

    Public Property taxId() As Integer
        Get
            Return CurrentData.taxId
        End Get
        Set(ByVal pValue As Integer)
            CurrentData.taxId = pValue
            PropertyChanged("taxId")
        End Set
    End Property
    Public Property taxrate() As Decimal
        Get
            Return CurrentData.taxrate
        End Get
        Set(ByVal pValue As Decimal)
            CurrentData.taxrate = pValue
            CalcLineTotal()
            PropertyChanged("taxrate")
        End Set
    End Property
    Public Property TaxAmount() As Decimal
        Get
            Return CurrentData.TaxAmount
        End Get
        Set(ByVal pValue As Decimal)
            CurrentData.TaxAmount = pValue
            PropertyChanged("TaxAmount")
        End Set
    End Property
    Public Property discRate() As Decimal
        Get
            Return CurrentData.discRate
        End Get
        Set(ByVal pValue As Decimal)
            CurrentData.discRate = pValue
            CalcLineTotal()
            PropertyChanged("discRate")
        End Set
    End Property
    Public Property discAmunt() As Decimal
        Get
            Return CurrentData.discAmunt
        End Get
        Set(ByVal pValue As Decimal)
            CurrentData.discAmunt = pValue
            PropertyChanged("discAmunt")
        End Set
    End Property

    ''' <summary>
    ''' The property is typed Double while the backing field is Decimal, so values pass through
    ''' Double on every read and write, including when CalcLineTotal reads it back to compute
    ''' TaxAmount.
    ''' </summary>
    Public Property SubAmount() As Double
        Get
            Return CurrentData.SubAmount
        End Get
        Set(ByVal pValue As Double)
            CurrentData.SubAmount = pValue
            PropertyChanged("SubAmount")
        End Set
    End Property
    Public Property lineTotal() As Decimal
        Get
            Return CurrentData.lineTotal
        End Get
        Set(ByVal pValue As Decimal)
            CurrentData.lineTotal = pValue

            PropertyChanged("lineTotal")
        End Set
    End Property
    Public Property qnt() As Decimal
        Get
            Return CurrentData.qnt
        End Get
        Set(ByVal pValue As Decimal)
            CurrentData.qnt = pValue
            ' A negative quantity is mirrored as a positive OQnt and a positive one as IQnt. Zero
            ' updates neither, and the opposite side keeps whatever it held before. For example,
            ' qnt = -3 sets OQnt to 3 and leaves IQnt unchanged.
            If CurrentData.qnt < 0 Then
                CurrentData.OQnt = -pValue
            End If
            If CurrentData.qnt > 0 Then
                CurrentData.IQnt = pValue
            End If
            CalcLineTotal()
            PropertyChanged("qnt")
        End Set
    End Property

    Public Property IQnt() As Decimal
        Get
            Return CurrentData.IQnt
        End Get
        Set(ByVal pValue As Decimal)
            ' After writing the field, the value is routed through qnt so totals recalculate. A
            ' positive value makes qnt write IQnt again with the same number. A negative value
            ' leaves IQnt negative and sets OQnt to its absolute value.
            CurrentData.IQnt = pValue
            Me.qnt = pValue

            PropertyChanged("IQnt")
        End Set
    End Property

    ''' <summary>
    ''' Writes the qnt field directly and recalculates the totals. IQnt is untouched and no qnt
    ''' change is raised.
    ''' </summary>
    Public Property OQnt() As Decimal
        Get
            Return CurrentData.OQnt
        End Get
        Set(ByVal pValue As Decimal)
            CurrentData.OQnt = pValue
            CurrentData.qnt = -pValue
            CalcLineTotal()

            PropertyChanged("OQnt")
        End Set
    End Property

    Public Property LineSr() As Integer
        Get
            Return CurrentData.LineSr
        End Get
        Set(ByVal pValue As Integer)
            ' Unlike the other data-backed setters, this one raises no change notification.
            CurrentData.LineSr = pValue
        End Set
    End Property

    Public Property remark() As String
        Get
            Return CurrentData.remark
        End Get
        Set(ByVal pValue As String)
            CurrentData.remark = pValue
            PropertyChanged("remark")
        End Set
    End Property
    Public Property TaxClass() As String
        Get
            Return CurrentData.TaxClass
        End Get
        Set(ByVal pValue As String)
            CurrentData.TaxClass = pValue
            PropertyChanged("TaxClass")
        End Set
    End Property
    Public Property TaxName() As String
        Get
            Return CurrentData.TaxName
        End Get
        Set(ByVal pValue As String)
            CurrentData.TaxName = pValue

            PropertyChanged("TaxName")
        End Set
    End Property

    Public Property isCompleted() As ProcessStatusEnum
        Get
            Return CurrentData.isCompleted
        End Get
        Set(ByVal value As ProcessStatusEnum)
            CurrentData.isCompleted = value
            PropertyChanged("isCompleted")
        End Set
    End Property
    Public Property msrFrmID() As Integer

    Public Property MsrBookID() As Nullable(Of Integer) = Nothing

    Public Property isDelivered() As DeliveryStatusEnum = DeliveryStatusEnum.NotDeliverd
    Public Property DeliveredDate() As Nullable(Of Date) = Nothing

    Public Property CustId() As Integer
    Public Property CustInfo() As DataRowView

    Public Property attachments() As VoucherItemAttachmentBL

    Public Property CurrentProcessId() As Long
    Public Property CurrentProcessName() As String

    Public Property TrialDate() As Nullable(Of Date)
    Public Property TrialDone() As Single = 2

    Public Property isUrgent() As Single = 1

    Public Property DeliveryDate() As Date
    Public Property DelDuration() As Integer


    ''' <summary>
    ''' Discount is a percentage of the unit price, and tax is a percentage of the discounted
    ''' sub-amount. The quantity's sign is dropped, so negative lines still total positive. Example:
    ''' price 200, discRate 10 and qnt -3 give qnt1 = 3 and SubAmount (200 - 20) × 3 = 540. With
    ''' taxrate 5, TaxAmount is 27 and lineTotal is 567.
    ''' </summary>
    Private Sub CalcLineTotal()
        Dim qnt1 As Decimal
        If qnt < 0 Then
            qnt1 = -qnt
        End If
        If qnt >= 0 Then
            qnt1 = qnt
        End If
        ' All three results go through their property setters, so each raises its own change
        ' notification, and TaxAmount is computed from SubAmount read back through its
        ' Double-typed property.
        SubAmount = ((price - ((price * discRate) / 100)) * qnt1)
        TaxAmount = SubAmount * (taxrate / 100)
        lineTotal = SubAmount + TaxAmount
    End Sub

    ''' <summary>
    ''' This collection reference and MeasurementProfile's live in CurrentData. CancelEdit therefore
    ''' restores an earlier reference, but not edits made inside the same collection object.
    ''' </summary>
    Public Property ProcessCol() As VoucherItemProcessBL
        Get
            Return CurrentData.ProcessCol
        End Get
        Set(ByVal pValue As VoucherItemProcessBL)
            CurrentData.ProcessCol = pValue
            PropertyChanged("ProcessCol")
        End Set
    End Property

    Public Property MeasurementProfile() As VoucherItemMsrBL
        Get
            Return CurrentData.MeasurementProfile
        End Get
        Set(ByVal pValue As VoucherItemMsrBL)
            CurrentData.MeasurementProfile = pValue
            PropertyChanged("MeasurementProfile")
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the measurement profile from the question rows in Res.MsrData, replacing the
    ''' existing profile rather than merging with it. Each row must carry id, title, defaultopts,
    ''' remark and answervalue columns. defaultopts is skipped when DBNull, and answervalue is read
    ''' only when Res.HasLastRecord is true.
    ''' </summary>
    Public Sub LoadMsrQuesChildsByFrmID(ByRef Res As PreviousMsr)
        Dim MsrBL As New VoucherItemMsrBL
        For Each Record As DataRow In Res.MsrData.Rows
            Dim MsrQues As New VoucherItemMsr
            MsrQues.quesid = Record.Item("id")
            MsrQues.Question = Record.Item("title")

            If Not IsDBNull(Record.Item("defaultopts")) Then
                MsrQues.defaultopts = Record.Item("defaultopts")
            End If
            MsrQues.Remark = Record.Item("remark")
            If Res.HasLastRecord Then
                If Not IsDBNull(Record.Item("answervalue")) Then
                    MsrQues.answervalue = Record.Item("answervalue")
                End If
            End If
            MsrBL.Add(MsrQues)
        Next
        ' Assigned once through the property after the whole list is built, so a single
        ' MeasurementProfile change is raised.
        Me.MeasurementProfile = MsrBL
    End Sub


    Public Property DefaultRevenueAccName() As String
        Get
            Return CurrentData.DefaultRevenueAccName
        End Get
        Set(ByVal pValue As String)
            CurrentData.DefaultRevenueAccName = pValue
            PropertyChanged("DefaultRevenueAccName")
        End Set
    End Property

    Public Property DefaultRevenueAcc() As Integer
        Get
            Return CurrentData.DefaultRevenueAcc
        End Get
        Set(ByVal pValue As Integer)
            CurrentData.DefaultRevenueAcc = pValue
            PropertyChanged("DefaultRevenueAcc")
        End Set
    End Property

    Public Property DefaultExpenseAccName() As String
        Get
            Return CurrentData.DefaultExpenseAccName
        End Get
        Set(ByVal pValue As String)
            CurrentData.DefaultExpenseAccName = pValue
            PropertyChanged("DefaultExpenseAccName")
        End Set
    End Property

    Public Property DefaultExpenseAcc() As Integer
        Get
            Return CurrentData.DefaultExpenseAcc
        End Get
        Set(ByVal pValue As Integer)
            CurrentData.DefaultExpenseAcc = pValue
            PropertyChanged("DefaultExpenseAcc")
        End Set
    End Property

    ''' <summary>
    ''' Holds the row state the line had when the last SendToDB began, which is the state reported
    ''' by SendToDBCompleted.
    ''' </summary>
    Public Property PriviousStat() As RowState Implements igbBusinessObject.PriviousStat
    Public Sub SendToDB(ByRef Database As gbDatabase) Implements igbBusinessObject.SendToDB
        ' Captured before the write so the completion event reports the state the line was saved
        ' under, even if Stat changes during the write.
        PriviousStat = Stat
        Database.VoucherItemToDB(Me)
        ' Children are sent after the line itself and stamped with VoucherId and with PkID as read
        ' at that point. When the line is marked Delete, each child is marked Delete before it is
        ' sent, so deletion cascades to processes, attachments and measurements.
        For Each item As VoucherItemProcess In ProcessCol
            If Stat = RowState.Delete Then
                item.Stat = RowState.Delete
            End If
            item.VoucherID = VoucherId
            item.VoucherLineID = PkID

            item.SendToDB(Database)
        Next

        For Each Attach As VoucherItemAttachment In attachments
            If Stat = RowState.Delete Then
                Attach.Stat = RowState.Delete
            End If
            Attach.VoucherID = VoucherId
            Attach.VoucherLineId = PkID
            Attach.SendToDB(Database)
        Next

        ' Attachments removed from the collection are sent as they stand, without being re-stamped
        ' with the voucher or line key.
        For Each Attach As VoucherItemAttachment In attachments.TrashedItems
            Attach.SendToDB(Database)
        Next

        For Each item As VoucherItemMsr In MeasurementProfile
            If Stat = RowState.Delete Then
                item.Stat = RowState.Delete
            End If
            item.VoucherID = VoucherId
            item.VoucherLineId = PkID

            item.SendToDB(Database)
        Next
        RaiseEvent SendToDBCompleted(PkID, PriviousStat)
    End Sub

    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted
    Public Sub Load(ByRef Database As gbDatabase) Implements igbBusinessObject.Load
        Dim Data As DataTable = Database.VoucherItemByVoucherId(VoucherId)
    End Sub
    ''' <summary>
    ''' Guards the edit snapshot: a second BeginEdit while one is open keeps the first backup, so
    ''' CancelEdit rolls back to the state before the first BeginEdit.
    ''' </summary>
    Dim inTxn As Boolean = False
    Dim BackupData As Data
    Public Sub BeginEdit() Implements IEditableObject.BeginEdit
        If Not inTxn Then
            ' Data is a structure, so this assignment copies its fields. Reference fields such as
            ' the child collections and CustInfo still point at the same objects.
            BackupData = CurrentData
            inTxn = True
        End If
    End Sub

    Public Sub CancelEdit() Implements IEditableObject.CancelEdit
        If inTxn Then
            ' The restored fields raise no change notifications, so bound views refresh only if
            ' they requery the object.
            CurrentData = BackupData
            inTxn = False
        End If
    End Sub

    Public Sub EndEdit() Implements IEditableObject.EndEdit
        If inTxn Then
            ' Keeps the current values and drops the snapshot, so a later CancelEdit without a new
            ' BeginEdit does nothing.
            BackupData = Nothing
            inTxn = False
        End If
    End Sub

    ''' <summary>
    ''' The event is declared Private, so outside code subscribes through the INotifyPropertyChanged
    ''' interface.
    ''' </summary>
    Private Event OnPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raised only by the ItemId setter, and only when the id actually changes.
    ''' </summary>
    Public Event ItemChanged(ByVal Id As Integer)
    Public Sub SendToDB(ByRef Database As gbDatabase, ByRef MasterUID As MasterUIDEnum) Implements igbBusinessObject.SendToDB
    End Sub

    Public Sub Delete(ByRef DB As gbDatabase) Implements igbBusinessObject.Delete

    End Sub

    ''' <summary>
    ''' Value type holding the line's editable state; assigning it copies every field, which is what
    ''' BeginEdit's snapshot relies on. Some fields differ in type from the properties exposing
    ''' them, such as PkID (Integer behind a Long property) and SubAmount (Decimal behind a Double
    ''' property), so values convert on every access.
    ''' </summary>
    <Serializable()> _
    Public Structure Data
        Friend attachments As VoucherItemAttachmentBL
        Friend CurrentProcessId As Integer
        Friend CurrentProcessName As String
        Friend CustId As Integer
        Friend CustInfo As DataRowView
        Friend Database As gbDatabase
        Friend DefaultExpenseAcc As Integer
        Friend DefaultExpenseAccName As String
        Friend DefaultRevenueAcc As Integer
        Friend DefaultRevenueAccName As String
        Friend DeliveredDate As Date
        Friend discAmunt As Decimal
        Friend discRate As Decimal
        Friend FyId As Integer
        Friend IQnt As Decimal
        Friend isCompleted As ProcessStatusEnum
        Friend isDelivered As Integer
        Friend isService As Integer
        Friend ItemId As Integer
        Friend ItemName As String
        Friend LineSr As Integer
        Friend lineTotal As Decimal
        Friend MeasurementProfile As VoucherItemMsrBL
        Friend msrFrmID As Integer
        Friend OQnt As Decimal
        Friend PkID As Integer
        Friend price As Decimal
        Friend PriviousStat As RowState
        Friend ProcessCol As VoucherItemProcessBL
        Friend qnt As Decimal
        Friend remark As String
        Friend Stat As RowState
        Friend SubAmount As Decimal
        Friend TaxAmount As Decimal
        Friend TaxClass As String
        Friend TaxClassID As Integer
        Friend taxId As Integer
        Friend TaxName As String
        Friend taxrate As Decimal
        Friend UnitId As Integer
        Friend UnitName As String
        Friend VcType As VoucherEnum
        Friend VoucherDate As Date
        Friend VoucherId As Integer
        Friend TrialDate As Date
        Friend TrialDone As Single
        Friend isUrgent As Single
        Friend DeliveryDate As Date
        Friend DelDuration As Integer
    End Structure

End Class
