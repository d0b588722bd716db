' Holds one voucher posting line as a bindable business object. Every value lives in the Data
' structure CurrentData, and each property reads or writes that structure, mostly raising
' PropertyChanged for data binding. The amount is kept in three linked forms: a signed amount
' (credit positive, debit negative), separate dr and Cr columns, and TmpAmt, with AmtType choosing
' which column TmpAmt fills. Because of this, the amount, dr, Cr, TmpAmt and AmtType setters call
' one another, and the order of those calls decides the result. Load fills the object, and
' optionally RelativePosting, from rows fetched by VcId and PostType. SendToDB hands the object to
' the database and reports completion, while BeginEdit, CancelEdit and EndEdit snapshot and
' restore CurrentData by structure copy.
Imports QUATATIX.bradeRix.Common

<Serializable()> _
Public Class VoucherPosting
    Implements ComponentModel.INotifyPropertyChanged, igbBusinessObject, ComponentModel.IEditableObject
    ''' <summary>
    ''' The constructor leaves this as Nothing, yet Load(Database, HasRelative) writes into it once
    ''' a primary row is found, so a caller must assign an instance first or that Load throws
    ''' NullReferenceException.
    ''' </summary>
    Public RelativePosting As VoucherPosting
    Public Event PropertyChanged(sender As Object, e As ComponentModel.PropertyChangedEventArgs) Implements ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Derives Stat from PkID before raising the event: a key such as 7 marks the row Edited, while
    ''' 0 or a negative key marks it NewRow. The property setters below raise their events directly
    ''' and leave Stat as it is.
    ''' </summary>
    Private Sub OnPropertyChanged(propertyName As String)
        If (Me.PkID > 0) Then
            Me.Stat = Common.RowState.Edited
        Else
            Me.Stat = Common.RowState.NewRow
        End If
        RaiseEvent PropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    Public Sub New()
        MyBase.New()

        ' A new object starts as a NewRow debit line. VcId stays Nothing until the caller sets it,
        ' and both Load overloads query by it.
        Me.Stat = Common.RowState.NewRow
        Me.AmtType = Common.AmountEnum.Dr
        Me.VcType = Common.VoucherEnum.NA


        Me.VcId = Nothing
        Me.isChild = Common.YesNoEnum.ALL
    End Sub

    <Serializable> _
    Public Structure Data
        Friend Stat As Common.RowState
        Friend PKID As Long
        Friend FyID As Integer
        Friend PostType As Common.PostEnum
        Friend VcType As Common.VoucherEnum?
        Friend VcDate As Date
        Friend VcId As Long?
        Friend VcLineID As Integer
        Friend sr As Integer
        Friend AccName As String
        Friend AccId As Integer
        Friend amount As Decimal
        Friend dr As Decimal
        Friend cr As Decimal
        Friend AmtType As Common.AmountEnum
        Friend RefAccID As Integer
        Friend TmpAmt As Decimal
        Friend CustomString1 As String
        Friend CustomString2 As String
        Friend isChild As Common.YesNoEnum
        Friend PriviousStat As Common.RowState
    End Structure

#Region "Properties"
    Public CurrentData As Data
#Region "Ent_Operational Properties"
    Public Property Stat As Common.RowState
        Get
            Return Me.CurrentData.Stat
        End Get
        Set(value As Common.RowState)
            Me.CurrentData.Stat = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Stat"))
        End Set
    End Property

    Public Property PkID As Long
        Get
            Return Me.CurrentData.PKID
        End Get
        Set(value As Long)
            Me.CurrentData.PKID = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("PkID"))
        End Set
    End Property


    Public Property FyID As Integer
        Get
            Return Me.CurrentData.FyID
        End Get
        Set(value As Integer)
            Me.CurrentData.FyID = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("FyID"))
        End Set
    End Property

    Public Property PostType As Common.PostEnum
        Get
            Return Me.CurrentData.PostType
        End Get
        Set(value As Common.PostEnum)
            Me.CurrentData.PostType = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("PostType"))
        End Set
    End Property

    Public Property VcType As Common.VoucherEnum
        Get
            Dim T = CType(Me.CurrentData.VcType, Common.VoucherEnum)
            Return T
        End Get
        Set(value As Common.VoucherEnum)
            Me.CurrentData.VcType = CType(value, Common.VoucherEnum)
            ' Reads the event's backing delegate and invokes it only when a handler is attached,
            ' which has the same effect as RaiseEvent.
            Dim handler As ComponentModel.PropertyChangedEventHandler = PropertyChangedEvent
            If handler IsNot Nothing Then
                handler(Me, New ComponentModel.PropertyChangedEventArgs("VcType"))
            End If
        End Set
    End Property

    Public Property VcDate As Date
        Get
            Return Me.CurrentData.VcDate
        End Get
        Set(value As Date)
            Me.CurrentData.VcDate = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("VcDate"))
        End Set
    End Property

    Public Property VcId As Long?
        Get
            Return Me.CurrentData.VcId
        End Get
        Set(value As Long?)
            Me.CurrentData.VcId = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("VcID"))
        End Set
    End Property

    Public Property VcLineID As Long
        Get
            Return Me.CurrentData.VcLineID
        End Get
        Set(value As Long)
            Me.CurrentData.VcLineID = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("VcLineID"))
        End Set
    End Property

    Public Property sr As Integer
        Get
            Return Me.CurrentData.sr
        End Get
        Set(value As Integer)
            Me.CurrentData.sr = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("sr"))
        End Set
    End Property

    Public Property AccName As String
        Get
            Return Me.CurrentData.AccName
        End Get
        Set(value As String)
            Me.CurrentData.AccName = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("AccName"))
        End Set
    End Property

    Public Property AccId As Integer
        Get
            Return Me.CurrentData.AccId
        End Get
        Set(value As Integer)
            Me.CurrentData.AccId = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("AccId"))
        End Set
    End Property

    ''' <summary>
    ''' The sign picks the side: positive values become credits and negative values become debits. A
    ''' value of 0 matches neither branch, so only the stored amount becomes 0 while dr, Cr, TmpAmt
    ''' and AmtType keep their old values.
    ''' </summary>
    Public Property amount As Decimal
        Get
            Return Me.CurrentData.amount
        End Get
        Set(value As Decimal)
            Me.CurrentData.amount = value
            If value > 0 Then
                Me.CurrentData.cr = value
                ' TmpAmt must be set before AmtType. With AmtType Dr and value 50, setting TmpAmt
                ' first makes dr 50 and amount -50. Setting AmtType to Cr then zeroes dr and sets
                ' Cr to 50, so amount ends at 50.
                Me.TmpAmt = value
                Me.AmtType = Common.AmountEnum.Cr
            End If
            ' For -30, dr becomes 30 and TmpAmt 30. Switching to Dr then zeroes Cr and sets dr
            ' back to 30, so amount ends at -30.
            If value < 0 Then
                Me.CurrentData.dr = value * -1
                Me.TmpAmt = (value * -1)
                Me.AmtType = Common.AmountEnum.Dr

            End If
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("amount"))
        End Set
    End Property

    ''' <summary>
    ''' Setting dr makes the amount its negative, so dr 40 gives amount -40. Cr is not cleared here;
    ''' the TmpAmt and AmtType setters zero the other column.
    ''' </summary>
    Public Property dr As Decimal
        Get
            Return Me.CurrentData.dr
        End Get
        Set(value As Decimal)
            Me.CurrentData.dr = value
            Me.CurrentData.amount = -value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("dr"))
        End Set
    End Property

    ''' <summary>
    ''' Setting Cr copies the same value into amount, so Cr 25 gives amount 25, and dr is left
    ''' unchanged.
    ''' </summary>
    Public Property Cr As Decimal
        Get
            Return Me.CurrentData.cr
        End Get
        Set(value As Decimal)
            Me.CurrentData.cr = value
            Me.CurrentData.amount = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("cr"))
        End Set
    End Property

    ''' <summary>
    ''' Acts only on a real change. It moves TmpAmt into the column of the new type and zeroes the
    ''' other, and amount follows the last column written. For example, with TmpAmt 80, switching
    ''' from Dr to Cr gives dr 0, Cr 80 and amount 80. Setting the current type again does nothing
    ''' and raises no event.
    ''' </summary>
    Public Property AmtType As Common.AmountEnum
        Get
            Return Me.CurrentData.AmtType
        End Get
        Set(value As Common.AmountEnum)
            If value <> Me.CurrentData.AmtType Then
                Me.CurrentData.AmtType = value
                ' This reads the property after the field was assigned, so it tests the new type.
                If AmtType = Common.AmountEnum.Dr Then
                    Me.Cr = 0
                    Me.dr = Me.TmpAmt


                Else
                    Me.dr = 0
                    Me.Cr = Me.TmpAmt

                End If
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("AmtType"))
            End If
        End Set
    End Property


    Public Property RefAccID As Integer
        Get
            Return Me.CurrentData.RefAccID
        End Get
        Set(value As Integer)
            Me.CurrentData.RefAccID = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("RefAccID"))
        End Set
    End Property

    ''' <summary>
    ''' Stored as Decimal in Data but exposed as Double, so each get and set converts. The setter
    ''' writes the value into the column chosen by the current AmtType and zeroes the other: with
    ''' Cr, setting 15 gives dr 0, Cr 15 and amount 15.
    ''' </summary>
    Public Property TmpAmt As Double
        Get
            Return Me.CurrentData.TmpAmt
        End Get
        Set(value As Double)
            Me.CurrentData.TmpAmt = value
            If Me.AmtType = Common.AmountEnum.Dr Then
                Me.Cr = 0
                Me.dr = value

            Else
                Me.dr = 0
                Me.Cr = value
            End If

            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("TmpAmt"))
        End Set
    End Property

    ''' <summary>
    ''' Neither CustomString setter raises PropertyChanged, so bound views are not told of these
    ''' changes.
    ''' </summary>
    Public Property CustomString1 As String
        Set(ByVal value As String)
            Me.CurrentData.CustomString1 = value
        End Set
        Get
            Return Me.CurrentData.CustomString1
        End Get
    End Property

    Public Property CustomString2 As String
        Set(ByVal value As String)
            Me.CurrentData.CustomString2 = value
        End Set
        Get
            Return Me.CurrentData.CustomString2
        End Get
    End Property

    Public Property isChild As Common.YesNoEnum
        Get
            Return Me.CurrentData.isChild
        End Get
        Set(value As Common.YesNoEnum)
            Me.CurrentData.isChild = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("isChild"))
        End Set
    End Property

#End Region '------------------------------------------------------ Ent_Operational Properties

#End Region

#Region "Methods"

    Public Property PriviousStat As Common.RowState Implements igbBusinessObject.PriviousStat

    Public Sub SendToDB(ByRef Database As QUATATIX.bradeRix.gbDatabase) Implements igbBusinessObject.SendToDB
        ' Captures the state before the database call, so SendToDBCompleted reports the state the
        ' row was sent with, together with PkID as read after the call returns.
        Me.PriviousStat = Me.Stat
        Database.VoucherPostingUpdateToDB(Me)
        RaiseEvent SendToDBCompleted(Me.PkID, Me.PriviousStat)
    End Sub

    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted

    Public Sub Load(ByRef Database As QUATATIX.bradeRix.gbDatabase) Implements igbBusinessObject.Load
        ' Queries by the current VcId and PostType, so both must be set before calling. Only row 0
        ' is read, and an empty result makes Rows.Item(0) throw.
        Dim dt As DataTable = Database.VoucherPostingSelVcIdID_n_PostType(Me.VcId, Me.PostType)
        ' Inside this method the local dr is the data row and hides the dr debit property.
        Dim dr As DataRow = dt.Rows.Item(0)

        ' Stat is set first, and none of the setters that follow change it, so the object ends the
        ' load as Unchanged.
        Me.Stat = Common.RowState.Unchanged
        Me.PkID = dr("PkID")
        Me.FyID = dr("FyID")
        Me.PostType = dr("PostType")
        Me.VcType = dr("VcType")
        Me.VcDate = dr("VcDate")
        Me.VcId = dr("VcId")
        Me.VcLineID = dr("VcLineID")
        Me.sr = dr("sr")
        Me.AccId = dr("AccId")
        ' Going through the amount setter also fills dr or Cr, TmpAmt and AmtType from the sign of
        ' the stored amount.
        Me.amount = dr("amount")
        Me.RefAccID = dr("RefAccID")
        Me.AccName = dr("AccName")
        ' A DBNull isChild becomes 2, the same value the other Load overload selects as the
        ' primary row.
        Me.isChild = If(Not IsDBNull(dr("isChild")), dr("isChild"), 2)

        Me.CustomString1 = If(IsDBNull(dr("CustomString1")), "", dr("CustomString1"))
        Me.CustomString2 = If(IsDBNull(dr("CustomString2")), "", dr("CustomString2"))

        dr = Nothing
        dt.Dispose()
    End Sub

    Public Sub Load(ByRef Database As QUATATIX.bradeRix.gbDatabase, HasRelative As Boolean)
        'NEED PostingType
        Dim dt As DataTable = Database.VoucherPostingSelVcIdID_n_PostType(Me.VcId, Me.PostType)
        ' Unlike the other overload, an empty result leaves the object untouched instead of
        ' throwing.
        If dt.Rows.Count = 0 Then Exit Sub
        'PRIMARY
        Dim dr = dt.Select("isChild=2")(0)

        Me.Stat = Common.RowState.Unchanged
        Me.PkID = dr("PkID")
        Me.FyID = dr("FyID")
        Me.PostType = dr("PostType")
        Me.VcType = dr("VcType")
        Me.VcDate = dr("VcDate")
        Me.VcId = dr("VcId")
        Me.VcLineID = dr("VcLineID")
        Me.sr = dr("sr")
        Me.AccId = dr("AccId")
        Me.amount = dr("amount")
        Me.RefAccID = dr("RefAccID")
        Me.AccName = If(Not IsDBNull(dr("AccName")), dr("AccName"), "")
        Me.isChild = dr("isChild")
        Me.CustomString1 = If(Not IsDBNull(dr("CustomString1")), dr("CustomString1"), "")
        Me.CustomString2 = If(Not IsDBNull(dr("CustomString2")), dr("CustomString2"), "")

        dr = Nothing

        'RELATIVE
        Dim dr1 = dt.Select("isChild=1")(0)


        ' Stat is set first here too, so RelativePosting ends the load as Unchanged.
        Me.RelativePosting.Stat = Common.RowState.Unchanged
        Me.RelativePosting.PkID = dr1("PkID")
        Me.RelativePosting.FyID = dr1("FyID")
        Me.RelativePosting.PostType = dr1("PostType")
        Me.RelativePosting.VcType = dr1("VcType")
        Me.RelativePosting.VcDate = dr1("VcDate")
        Me.RelativePosting.VcId = dr1("VcId")
        Me.RelativePosting.VcLineID = dr1("VcLineID")
        Me.RelativePosting.sr = dr1("sr")
        Me.RelativePosting.AccId = dr1("AccId")
        Me.RelativePosting.amount = dr1("amount")
        Me.RelativePosting.RefAccID = dr1("RefAccID")
        Me.RelativePosting.AccName = dr1("AccName")
        Me.RelativePosting.isChild = dr1("isChild")
        Me.RelativePosting.CustomString1 = If(Not IsDBNull(dr1("CustomString1")), dr1("CustomString1"), "")
        Me.RelativePosting.CustomString2 = If(Not IsDBNull(dr1("CustomString2")), dr1("CustomString2"), "")

        dr1 = Nothing
        dt.Dispose()
    End Sub


    Private BackupData As Data
    Private inTxn As Boolean = False ' To avoid nested BeginTxn's Call to this method

    ' Make Temp copy of data.
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit

        ' A nested BeginEdit returns early so the backup keeps the first snapshot, and CancelEdit
        ' then rolls back to the state before the outermost BeginEdit.
        If inTxn Then
            Exit Sub
        End If
        ' Structure assignment copies every field, so later property writes change CurrentData but
        ' not BackupData.
        Me.BackupData = Me.CurrentData
        Me.inTxn = True
    End Sub

    ' Discard changes using Backup copy.
    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit

        If Me.inTxn Then
            ' Restores all fields in one assignment without raising PropertyChanged, so bound
            ' views are not notified of the rollback.
            Me.CurrentData = Me.BackupData
            Me.inTxn = False
        End If
    End Sub

    'Save changes
    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit

        If Me.inTxn Then
            ' Assigning Nothing to a structure resets every field of the backup to its default
            ' value.
            Me.BackupData = Nothing
            Me.inTxn = False
        End If
    End Sub

    Public Sub SendToDB(ByRef Database As QUATATIX.bradeRix.gbDatabase, ByRef MasterUID As Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub

    Public Sub Delete(ByRef DB As QUATATIX.bradeRix.gbDatabase) Implements igbBusinessObject.Delete
    End Sub
#End Region
End Class
