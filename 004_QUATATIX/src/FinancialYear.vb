' Models one financial year as a bindable business object. Setting the start date derives the end
' date, and setting the end date derives the book name and four quarter ranges. Every property
' change updates the row state and raises PropertyChanged. Load fetches a row by the current id
' and assigns start before end, so the stored end date replaces the derived one. Validate checks
' the date range and order. FinancialYearBL holds these objects in a BindingList for binding.
Imports System.Linq
Imports QUATATIX.bradeRix
Imports QUATATIX.bradeRix.Common.Common
Imports System.ComponentModel

Public Class FinancialYear
    Implements igbBusinessObject, INotifyPropertyChanged
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	''' <summary>
	''' Row state follows id, not the property that changed: an id above zero marks the row Dirty,
	''' and zero or below marks it Clean. Because _id starts at 1, edits on a fresh object count as
	''' Dirty.
	''' </summary>
	Public Sub NotifyPropertyChanged(ByVal propertyName As String)
		If (id > 0) = True Then
			Stat = RowState.Dirty
		Else
			Stat = RowState.Clean
		End If

        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub

    Public Property Stat As RowState = Nothing
	Dim _id As Integer = 1
	Public Property id() As Integer
    Get
        Return _id
    End Get
    Set(ByVal value As Integer)
        _id = value
                 NotifyPropertyChanged("id")	
    End Set
End Property

Dim _FyStartDate As Date 
Public Property FyStartDate() As Date
    Get
        Return _FyStartDate
    End Get
    Set(ByVal value As Date)
        _FyStartDate = value
        ' Day 0 of a month is the last day of the month before, so the end falls one day short of
        ' a year later: a start of 2015-04-01 gives DateSerial(2015, 16, 0), which is 2016-03-31.
        ' Assigning through the property also rebuilds BookName and the quarters before this
        ' setter raises its own notification.
        FyEndDate=DateSerial(FyStartDate.Year , FyStartDate.Month + 12,0)
                 NotifyPropertyChanged("FyStartDate")	
    End Set
End Property

Dim _FyEndDate As Date 
Public Property FyEndDate() As Date
    Get
        Return _FyEndDate
    End Get
    Set(ByVal value As Date)
        _FyEndDate = value
        ' Built from the years only, so 2015-04-01 to 2016-03-31 gives "FY : 2015-2016". A January
        ' start gives the same year twice, as in "FY : 2015-2015".
        BookName = "FY : " & FyStartDate.Year & "-" & FyEndDate.Year
        GenFyDates()
                 NotifyPropertyChanged("FyEndDate")	
    End Set
End Property

Dim _Status As LockEnum = LockEnum.Unlocked 
Public Property Status() As LockEnum
    Get
        Return _Status
    End Get
    Set(ByVal value As LockEnum)
        _Status = value
                 NotifyPropertyChanged("Status")	
    End Set
End Property

Dim _BookName As String 
Public Property BookName() As String
    Get
        Return _BookName
    End Get
    Set(ByVal value As String)
        _BookName = value
                 NotifyPropertyChanged("BookName")	
    End Set
End Property

Public Property Q1() As Date
Public Property Q1_ED() As Date
Public Property Q2() As Date
Public Property Q2_ED() As Date
Public Property Q3() As Date
Public Property Q3_ED() As Date
Public Property Q4() As Date
Public Property Q4_ED() As Date
Public Property M1() As Date
Public Property M1_ED() As Date
Public Property M2() As Date
Public Property M2_ED() As Date
Public Property M3() As Date
Public Property M3_ED() As Date
Public Property M4() As Date
Public Property M4_ED() As Date
Public Property M5() As Date
Public Property M5_ED() As Date
Public Property M6() As Date
Public Property M6_ED() As Date
Public Property M7() As Date
Public Property M7_ED() As Date
Public Property M8() As Date
Public Property M8_ED() As Date
Public Property M9() As Date
Public Property M9_ED() As Date
Public Property M10() As Date
Public Property M10_ED() As Date
Public Property M11() As Date
Public Property M11_ED() As Date
Public Property M12() As Date
Public Property M12_ED() As Date


''' <summary>
''' Quarters are counted from FyStartDate in three-month steps and do not read FyEndDate. Each
''' quarter ends on day 0 of the month three ahead, and the next one starts on day 1 of that month.
''' From 2015-04-01, Q1 ends 2015-06-30, Q2 runs 2015-07-01 to 2015-09-30, and Q4 ends 2016-03-31.
''' </summary>
Private Sub GenFyDates()
    'Quarters
    Q1=FyStartDate
    Q1_ED=DateSerial(Q1.Year,Q1.Month+3,0)
    Q2=DateSerial(Q1.Year,Q1.Month+3,1)
    Q2_ED=DateSerial(Q2.Year,Q2.Month+3,0)
    Q3=DateSerial(Q2.Year,Q2.Month+3,1)
    Q3_ED=DateSerial(Q3.Year,Q3.Month+3,0)
    Q4=DateSerial(Q3.Year,Q3.Month+3,1)
    Q4_ED=DateSerial(Q4.Year,Q4.Month+3,0)
End Sub

Public Sub Validate()
    ' Both dates must fall from 2015-01-01 through 2099-12-31. Each gbException carries a numeric
    ' code (1, 2 or 3) and the name of the property at fault.
    If (FyStartDate<=New Date(2014,12,31)) Or (FyStartDate > New Date(2099,12,31)) Then 
        Throw New gbException("Financial Start Date should between 2015 to 2099",1,"FyStartDate")  
    End If 

    If (FyEndDate<=New Date(2014,12,31)) Or (FyEndDate > New Date(2099,12,31)) Then 
        Throw New gbException("Financial End Date should start from 2015",2,"FyEndDate")  
    End If 
    ' Equal dates fail as well, so the end must be at least one day after the start.
    If FyEndDate <= FyStartDate Then
        Throw New gbException("Financial End Date should after Start Date",3,"FyEndDate")  
    End If 
End Sub

Public Property PriviousStat() As RowState Implements igbBusinessObject.PriviousStat
Public Event SendToDBCompleted As igbBusinessObject.SendToDBCompletedEventHandler Implements igbBusinessObject.SendToDBCompleted

Public Sub SendToDB(ByRef Database as gbDatabase) Implements igbBusinessObject.SendToDB
End Sub

Public Sub Load(ByRef Database as gbDatabase) Implements igbBusinessObject.Load
' id must be set before Load is called, because the row is fetched by it.
Dim Row As DataRow = Database.FySelectByID(id)


' Start must be assigned before end because the FyStartDate setter overwrites FyEndDate with a
' derived value. Assigning the end afterwards keeps the stored end date, and BookName and the
' quarters are rebuilt again.
FyStartDate = Uitility.SystemDateFormat(Row("FyStartDate"))
FyEndDate = Uitility.SystemDateFormat(Row("FyEndDate"))
Status = Row("Status")
BookName = Row("BookName")
End Sub
Public sub SendToDB(ByRef Database as gbDatabase, ByRef MasterUID as MasterUIDEnum) Implements igbBusinessObject.SendToDB
End Sub
Public sub Delete(ByRef DB as gbDatabase) Implements igbBusinessObject.Delete
End Sub
End Class

''' <summary>
''' As a BindingList, it lets bound controls see items as they are added or removed.
''' </summary>
Public Class FinancialYearBL
    Inherits BindingList(Of FinancialYear)
    Implements iGbBusinessObjectBL

    Public function FindByID(PKID as Integer) As Object Implements iGbBusinessObjectBL.FindByID
        Return Nothing
    End function

    Sub Load(ByRef Rows() As DataRow, Optional ByVal RowStat As RowState = RowState.Dirty) Implements iGbBusinessObjectBL.Load
    End Sub
    Sub Load(ByRef Database as gbDatabase) Implements iGbBusinessObjectBL.Load
    End Sub
    Sub Load1(ParentID As Integer, ByRef Database as gbDatabase) Implements iGbBusinessObjectBL.Load
    End Sub
End Class
