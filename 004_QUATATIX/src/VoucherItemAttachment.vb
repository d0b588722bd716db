' Keeps one file attachment of a voucher line as a bindable record, and keeps a list of such
' records that is filled from data rows and can be copied. Once the record has a database id,
' edits to it mark it Modified. Setters for id, Remark, path and print_in_report go through the
' private PropertyChanged helper, which updates Stat and then raises the interface event, so bound
' views and save logic see the same change. SendToDB hands the object to the database layer and
' reports completion with the state it had before saving. The list builds objects from rows the
' caller has already selected and keeps removed items in TrashedItems for later handling.
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common

<Serializable()> _
Public Class VoucherItemAttachment
    Implements INotifyPropertyChanged
    Implements igbBusinessObject
    ''' <summary>
    ''' The event has its own name because PropertyChanged is already used by the helper below;
    ''' binding code still reaches it through the interface.
    ''' </summary>
    Private Event OnPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub PropertyChanged(propertyName As String)
        ' An id above zero means the record already exists in storage, so any edit flags it
        ' Modified.
        If Me.id > 0 Then
            Me.Stat = Common.RowState.Modified
        Else
            Me.Stat = False
        End If
        RaiseEvent OnPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    Private _stat As Common.RowState = Common.RowState.Unknown
    Public Property Stat As Common.RowState
        Get
            Return Me._stat
        End Get
        Set(value As Common.RowState)
            Me._stat = value
            ' Raises the event directly rather than through the helper, because the helper assigns
            ' Stat and would call this setter again without end.
            RaiseEvent OnPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Stat"))
        End Set
    End Property
    Private _id As Long = 0
    Public Property id As Long
        Get
            Return Me._id
        End Get
        Set(value As Long)
            Me._id = value
            Me.PropertyChanged("id")
        End Set
    End Property
    Public Property atype As Integer
    Public Property VoucherID As Integer
    Public Property VoucherLineId As Integer
    Private _remark As String
    Public Property Remark As String
        Get
            Return Me._remark
        End Get
        Set(value As String)
            Me._remark = value
            Me.PropertyChanged("Remark")
        End Set
    End Property
    Private _path As String
    Public Property path As String
        Get
            Return Me._path
        End Get
        Set(value As String)
            Me._path = value
            Me.PropertyChanged("path")
            ' Raised after the bound-property notice, handing listeners the new path.
            RaiseEvent FilePathChanges(value)
        End Set
    End Property
    Public Property cat_file_id As Integer
    Private Property _print_in_report As Common.YesNoEnum = Common.YesNoEnum.No
    Public Property print_in_report As Common.YesNoEnum
        Get
            Return _print_in_report
        End Get
        Set(value As Common.YesNoEnum)
            _print_in_report = value
            Me.PropertyChanged("print_in_report")
        End Set
    End Property
    ''' <summary>
    ''' حدث لتغيير مسار الملف وخاصة عند تحميله Lazy Load
    ''' </summary>
    ''' <param name="path"></param>
    Public Event FilePathChanges(path As String)

    ''' <summary>
    ''' Filled by SendToDB just before the database call.
    ''' </summary>
    Property PriviousStat As Common.RowState Implements igbBusinessObject.PriviousStat

    Sub SendToDB(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.SendToDB
        ' Captured first so the completion event reports the state as it was when saving began,
        ' whatever the database call does to Stat.
        Me.PriviousStat = Me.Stat
        Database.VoucherItemAttachmentToDB(Me)
        ' id is read after the database call has run.
        RaiseEvent SendToDBCompleted(Me.id, Me.PriviousStat)
    End Sub

    Public Event SendToDBCompleted(ByVal id As Long, ByVal LastStat As gbData.Common.Common.RowState) Implements igbBusinessObject.SendToDBCompleted

    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Load

    End Sub

    Public Sub SendToDB(ByRef Database As gbData.gbDatabase, ByRef MasterUID As Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub

    Public Sub Delete(ByRef DB As gbData.gbDatabase) Implements igbBusinessObject.Delete

    End Sub

    ''' <summary>
    ''' Builds an unsaved duplicate: id is not copied and stays 0, so edits to the copy never take
    ''' the Modified branch of the helper.
    ''' </summary>
    Public Function Copy() As VoucherItemAttachment
        Dim i As New VoucherItemAttachment
        With i
            .Stat = Common.RowState.Unknown
            .atype = Me.atype
            .VoucherID = Me.VoucherID
            .VoucherLineId = Me.VoucherLineId
            .Remark = Me.Remark
            .path = Me.path
            .cat_file_id = Me.cat_file_id
            .print_in_report = Me.print_in_report

        End With
        Return i
    End Function
End Class

<Serializable()> _
Public Class VoucherItemAttachmentBL
    Inherits BindingList(Of VoucherItemAttachment)
    Implements iGbBusinessObjectBL
    Sub New()
        ' Created here so MoveToTrash can append without a null check.
        Me.TrashedItems = New List(Of VoucherItemAttachment)
    End Sub
    ''' <summary>
    ''' Appends copies to AttBL without clearing it first; calling it twice on the same target
    ''' doubles the target's rows.
    ''' </summary>
    Sub CopyToBL(ByRef AttBL As VoucherItemAttachmentBL)
        For Each Att As VoucherItemAttachment In Me
            AttBL.Add(Att.Copy)
        Next
    End Sub
    ''' <summary>
    ''' Only records the item; it does not remove it from this list.
    ''' </summary>
    Public Sub MoveToTrash(ByVal i As VoucherItemAttachment)
        Me.TrashedItems.Add(i)
    End Sub
    Public TrashedItems As List(Of VoucherItemAttachment)
    ''' <summary>
    ''' An empty Rows array adds nothing.
    ''' </summary>
    Public Sub Load(ByRef Rows() As DataRow, Optional ByVal RowStat As Common.RowState = Common.RowState.Modified) Implements iGbBusinessObjectBL.Load
        Dim AttBL As VoucherItemAttachment
        For Each Row As DataRow In Rows
            AttBL = New VoucherItemAttachment


            With AttBL
                .Stat = RowStat
                ' Setting id, path, print_in_report and Remark passes through the helper, so a row
                ' with id 5 ends with Stat Modified even when RowStat was Unknown.
                .id = Row("id")
                .atype = Row("atype")
                .VoucherLineId = Row("VoucherLineId")
                .path = Row("path")
                ' Only cat_file_id is checked for DBNull; a null in any other column read here
                ' makes its conversion throw.
                If IsDBNull(Row("cat_file_id")) = False Then .cat_file_id = Row("cat_file_id")
                .VoucherID = Row("VoucherID")
                ' The stored number is converted to YesNoEnum as it is, with no range check.
                .print_in_report = Row("print_in_report")
                .Remark = Row("remark")
            End With
            Me.Add(AttBL)

        Next
    End Sub
    Public Function FindByID(ByVal PKID As Integer) As Object Implements iGbBusinessObjectBL.FindByID
        Return Nothing
    End Function
    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements iGbBusinessObjectBL.Load

    End Sub

    Public Sub Load1(ParentID As Integer, ByRef Database As gbData.gbDatabase) Implements iGbBusinessObjectBL.Load

    End Sub
End Class
