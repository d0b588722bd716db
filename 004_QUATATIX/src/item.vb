' Holds an item and its production steps, each raising PropertyChanged so bound controls refresh.
' itemProcessBL loads steps from a DataTable, marks each loaded row Unchanged, and keeps removed
' steps in a separate trash list. item.SendToDB opens one transaction, then saves the item, then
' every listed step and every trashed step, and commits. It then raises SendToDBCompleted with the
' item's key and the state it had before saving. Setting title rebuilds code, and setting
' isService resets both default accounts.
Imports quataTix.NETLocalDB
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common.Common
Imports QUATATIX.bradeRix

Public Class itemProcess
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' New steps start as Updated; Fill marks loaded rows Unchanged and MoveToTrash marks them
    ''' Deleted, so Stat shows where each step came from.
    ''' </summary>
    Public Property Stat As RowState = RowState.Updated
    Public Property PkID As Integer 'PK Autoincriment
    Public Property itemid As Integer
    Public Property ProcessId As Integer
    Public Property rate As Decimal
    Public Property duration As Integer
    Public Property sr As Single
    Public Property ProcessName As String
    Private Sub NotifyPropertyChanged(ByVal PropName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropName))
    End Sub
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
''' <summary>
''' A BindingList so grid edits reach the steps directly; TrashedItems carries removed steps until
''' SendToDB writes them.
''' </summary>
Public Class itemProcessBL
    Inherits BindingList(Of itemProcess)
    Public TrashedItems As List(Of itemProcess) = New List(Of itemProcess)
    ''' <summary>
    ''' Only marks and records the step; it does not remove it from this list.
    ''' </summary>
    Public Sub MoveToTrash(i As itemProcess)
        i.Stat = RowState.Deleted
        TrashedItems.Add(i)
    End Sub
    ''' <summary>
    ''' Each column but ProcessName is converted implicitly, so a DBNull value in another column
    ''' throws instead of loading.
    ''' </summary>
    Public Sub Fill(DataTable As DataTable)
        For Each dr As DataRow In DataTable.Rows
            Dim itm As New itemProcess
            itm.Stat = RowState.Unchanged
            itm.PkID = dr("pkid")
            itm.itemid = dr("itemid")
            itm.ProcessId = dr("ProcessId")
            itm.rate = dr("rate")
            itm.duration = dr("duration")
            itm.sr = dr("sr")
            ' A step whose process was deleted comes with a NULL name and is listed without one.
            If Not IsDBNull(dr("ProcessName")) Then itm.ProcessName = dr("ProcessName")
            ' Adding raises ListChanged per row, so bound grids update while the table loads.
            Me.Add(itm)
        Next
    End Sub
    ''' <summary>
    ''' Declared without a return type, so the sum comes back as Object; durations 30 and 45 give
    ''' 75, and an empty list gives 0.
    ''' </summary>
    Public Function ProductionDuration()
        Return Me.Sum(Function(d As itemProcess) d.duration)
    End Function
End Class
''' <summary>
''' A plain category record with no change notification or storage logic.
''' </summary>
Public Class ItemCats
    Public Property ID As Integer
    Public Property title As String
    Public Property PrimeryCatId As Integer
    Public Property isDefault As Boolean
End Class
''' <summary>
''' Business object saved through gbDatabase; the isService and title setters keep dependent fields
''' in step.
''' </summary>
Public Class item
    Implements INotifyPropertyChanged, igbBusinessObject
    Public Property Stat() As RowState
    Public Property PriviousStat As RowState Implements igbBusinessObject.PriviousStat
    Public Property PkId As Integer
    Public Property PriviousTitle As String
    Private _title As String
    Public Property title As String
        Set(value As String)
            ' VB treats a Nothing code as equal to "", so the first title always builds a code.
            ' Later, code is kept only when the new title equals PriviousTitle, the value from
            ' before the last set; "Blue Pen-2" gives "bluepen2".
            If code = "" Or PriviousTitle <> value Then
                code = CleanInput(value).Replace(" ", "").ToLower
            End If


            ' Must run after the comparison above, which needs the older title.
            PriviousTitle = _title
            _title = value
            NotifyPropertyChanged("title")
            NotifyPropertyChanged("PriviousTitle")
        End Set
        Get
            Return _title
        End Get
    End Property
    Public Function CleanInput(ByVal strIn As String) As String
        ' Replace invalid characters with empty strings.
        Try
            ' The class keeps only letters, digits and spaces; each other character is removed,
            ' since Replace replaces every match.
            Return System.Text.RegularExpressions.Regex.Replace(strIn, "[^0-9a-zA-Z ]+?", "")

        Catch e As System.Text.RegularExpressions.RegexMatchTimeoutException
            ' If we timeout when replacing invalid characters,  
            ' we should return Empty.
            Return String.Empty
        End Try
    End Function


    Private Property _code As String
    Public Property code As String
        Set(value As String)
            _code = value
            NotifyPropertyChanged("code")
        End Set
        Get
            Return _code
        End Get
    End Property
    ''' <summary>
    ''' The initializer skips the setter, so a new item has no default accounts until isService is
    ''' assigned.
    ''' </summary>
    Private _isService As YesNoEnum = YesNoEnum.Yes
    Public Property isService As YesNoEnum
        Set(value As YesNoEnum)
            _isService = value
            Select Case value
                Case YesNoEnum.Yes
                    ' Services get revenue account 4 and no expense account; goods get 1 and 5.
                    ' Assigning isService overwrites any accounts set earlier.
                    DefaultRevenueAcc = 4
                    DefaultExpenseAcc = Nothing
                Case YesNoEnum.No
                    DefaultRevenueAcc = 1
                    DefaultExpenseAcc = 5
            End Select
            NotifyPropertyChanged("isService")
        End Set
        Get
            Return _isService
        End Get
    End Property
    Public Property price As Decimal
    Public Property TaxClassID As Integer
    Public Property taxId As Long? = 7
    Public Property remark As String
    Private _msrFrmId As Long?
    Public Property msrFrmId As Long?
        Set(value As Long?)
            _msrFrmId = value
            NotifyPropertyChanged("msrFrmId")
        End Set
        Get
            Return _msrFrmId
        End Get
    End Property
    Private _unitid As Integer = 1
    Public Property unitid As Integer
        Set(value As Integer)
            _unitid = value
        End Set
        Get
            Return _unitid
        End Get
    End Property
    Public Property discRate As Decimal
    Public Property BOM_req As Boolean
    Public Property MaxLavel As Double
    Public Property MinLavel As Double
    Public Property BarCode As String
    Public Property CatID As Integer = 1
    Public Property status As Boolean
    Public Property ProcessColection As itemProcessBL = New itemProcessBL
    Private _DefaultRevenueAcc As Long?
    Public Property DefaultRevenueAcc As Long?
        Set(value As Long?)
            _DefaultRevenueAcc = value
            NotifyPropertyChanged("DefaultRevenueAcc")
        End Set
        Get
            Return _DefaultRevenueAcc
        End Get
    End Property
    Private _DefaultExpenseAcc As Long?
    Public Property DefaultExpenseAcc As Long?
        Set(value As Long?)
            _DefaultExpenseAcc = value
            NotifyPropertyChanged("DefaultExpenseAcc")
        End Set
        Get
            Return _DefaultExpenseAcc
        End Get
    End Property
    Private _PrdDuration As Integer
    Public Property PrdDuration As Integer
        Set(value As Integer)
            _PrdDuration = value
            NotifyPropertyChanged("PrdDuration")
        End Set
        Get
            Return _PrdDuration
        End Get
    End Property
    Private _prdCapPD As Integer
    Public Property prdCapPD As Integer
        Set(value As Integer)
            _prdCapPD = value
            NotifyPropertyChanged("prdCapPD")
        End Set
        Get
            Return _prdCapPD
        End Get
    End Property
    Public tblError As New dbError

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub NotifyPropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
    Public Sub Load(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.Load

    End Sub
    ''' <summary>
    ''' Leaves Stat unchanged and reports the pre-delete state to SendToDBCompleted listeners. Calls
    ''' through igbBusinessObject.Delete go to Delete1 instead.
    ''' </summary>
    Public Sub Delete(ByRef DB As gbData.gbDatabase)
        Me.PriviousStat = Me.Stat
        DB.ItemDeleteByID(Me.PkId)
        RaiseEvent SendToDBCompleted(Me.PkId, Me.PriviousStat)
    End Sub
    Public Sub SendToDB(ByRef Database As gbData.gbDatabase) Implements igbBusinessObject.SendToDB
        Me.PriviousStat = Me.Stat

        ' One transaction covers the item and all its steps, so they commit together.
        Database.BeginTransaction()
        Database.ItemToDB(Me) 'save item 
        For Each itm As itemProcess In Me.ProcessColection
            ' Reads PkId after ItemToDB, so any key that call assigns reaches every listed step.
            itm.itemid = Me.PkId 'ensure propper id
            Database.itemProcessToDB(itm)
        Next
        ' Trashed steps are written without their itemid being reset; their Deleted state travels
        ' with them.
        For Each itm As itemProcess In ProcessColection.TrashedItems
            Database.itemProcessToDB(itm)
        Next
        Database.CommitTransaction()
        ' Raised only after the commit; PriviousStat lets handlers tell a new record from an
        ' update.
        RaiseEvent SendToDBCompleted(Me.PkId, Me.PriviousStat)
    End Sub
    Public Sub SendToDB(ByRef Database As gbData.gbDatabase, ByRef MasterUID As gbData.Common.Common.MasterUIDEnum) Implements igbBusinessObject.SendToDB

    End Sub
    Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted

    Public Sub Delete1(ByRef DB As gbData.gbDatabase)

    End Sub

    Private Sub igbBusinessObject_Delete1(ByRef DB As gbData.gbDatabase) Implements igbBusinessObject.Delete
        Me.Delete1(DB)
    End Sub
End Class
''' <summary>
''' Only a bindable list of items with nothing added.
''' </summary>
Public Class itemBL
    Inherits BindingList(Of item)

End Class
