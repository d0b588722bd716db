' Holds one measurement question and its answer for a voucher line, keeping all field values in a
' single Data structure so that edits can be rolled back. Through IEditableObject, that structure
' is copied on BeginEdit, restored on CancelEdit and dropped on EndEdit, which lets a bound grid
' cancel a row edit. SendToDB records the current Stat, passes the object to the database layer
' and raises SendToDBCompleted with that earlier state. Copy produces a voucher-level duplicate
' with no id.
Imports System.ComponentModel

<Serializable()> _
Public Class VoucherItemMsr
    Implements INotifyPropertyChanged
    Implements igbBusinessObject
    Implements IEditableObject
    ''' <summary>
    ''' Plain auto-property: unlike in the attachment class, no setter here changes it, so callers
    ''' must set it themselves.
    ''' </summary>
    Property Stat As gbData.Common.Common.RowState = gbData.Common.Common.RowState.Unknown
    Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Only the id setter calls this; changes to other properties raise no notice.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal prop As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(prop))
    End Sub
    Property PriviousStat As gbData.Common.Common.RowState Implements igbBusinessObject.PriviousStat

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.SendToDB
        ' Saved before the call so the completion event carries the state the save started from.
        Me.PriviousStat = Me.Stat
        Database.VoucherItemMsrToDB(Me)
        RaiseEvent SendToDBCompleted(Me.id, Me.PriviousStat)
    End Sub

    Public Event SendToDBCompleted(ByVal id As Long, ByVal LastStat As gbData.Common.Common.RowState) Implements igbBusinessObject.SendToDBCompleted

    ''' <summary>
    ''' A value type, so assigning it copies every field; BeginEdit relies on this to take its
    ''' snapshot.
    ''' </summary>
    Structure Data
        ''' <summary>
        ''' id and VoucherID are Integer while their properties are Long, so assigning a value above
        ''' Integer.MaxValue fails with an overflow.
        ''' </summary>
        Friend id, VoucherID As Integer
        Friend VoucherLineId As Long
        Friend quesid As Long
        Friend answervalue As String
        Friend Question As String
        Friend defaultopts As String
        Friend Remark As String
    End Structure
    Public CurrentData As Data
    Private BackupData As Data
    ''' <summary>
    ''' True from BeginEdit until EndEdit or CancelEdit.
    ''' </summary>
    Private inTxn As Boolean = False

    ''' <summary>
    ''' VoucherLineId is not copied either, so the copy belongs to no line until the caller sets it.
    ''' </summary>
    Public Function Copy() As VoucherItemMsr
        Dim i As New VoucherItemMsr
        With i
            .Stat = gbData.Common.Common.RowState.Unknown
            .id = 0 ' At Voucher Level
            .VoucherID = Me.VoucherID
            .quesid = Me.quesid
            .answervalue = Me.answervalue
            .Question = Me.Question
            .defaultopts = Me.defaultopts
            .Remark = Me.Remark
        End With
        Return i
    End Function

    Property id As Long
        Get
            Return Me.CurrentData.id
        End Get
        Set(ByVal value As Long)
            Me.CurrentData.id = value
            Me.NotifyPropertyChanged("id")
        End Set
    End Property

    Property VoucherID As Long
        Get
            Return Me.CurrentData.VoucherID
        End Get
        Set(ByVal value As Long)
            Me.CurrentData.VoucherID = value
        End Set
    End Property

    Property VoucherLineId As Long
        Get
            Return Me.CurrentData.VoucherLineId
        End Get
        Set(ByVal value As Long)
            Me.CurrentData.VoucherLineId = value
        End Set
    End Property

    Property quesid As Long
        Get
            Return Me.CurrentData.quesid
        End Get
        Set(ByVal value As Long)
            Me.CurrentData.quesid = value
        End Set
    End Property

    Property answervalue As String
        Get
            Return Me.CurrentData.answervalue
        End Get
        Set(ByVal value As String)
            Me.CurrentData.answervalue = value
        End Set
    End Property

    Property Question As String
        Get
            Return Me.CurrentData.Question
        End Get
        Set(ByVal value As String)
            Me.CurrentData.Question = value
        End Set
    End Property

    Property defaultopts As String
        Get
            Return Me.CurrentData.defaultopts
        End Get
        Set(ByVal value As String)
            Me.CurrentData.defaultopts = value
        End Set
    End Property

    Property Remark As String
        Get
            Return Me.CurrentData.Remark
        End Get
        Set(ByVal value As String)
            Me.CurrentData.Remark = value
        End Set
    End Property

#Region "IEditableObject"
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        ' The guard stops a repeated BeginEdit from overwriting the first snapshot with values
        ' that were already edited.
        If Not Me.inTxn Then
            Me.BackupData = CurrentData
            Me.inTxn = True
        End If
    End Sub
    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If Me.inTxn Then
            ' Restores every field at once; no PropertyChanged is raised for the restored values.
            Me.CurrentData = Me.BackupData
            Me.inTxn = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If Me.inTxn Then
            ' Resets the backup to default field values; it is not read again until the next
            ' BeginEdit refills it.
            Me.BackupData = Nothing
            Me.inTxn = False
        End If
    End Sub
#End Region

    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Load

    End Sub

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase, ByRef MasterUID As gbData.Common.Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub

    Public Sub Delete(ByRef DB As gbData.gbDatabase) Implements igbBusinessObject.Delete

    End Sub
End Class
