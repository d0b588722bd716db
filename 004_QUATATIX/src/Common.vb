' Shared helpers for the data layer. ErrorDetailDiscription turns a SQLite exception into a
' readable message, using a map from column names to display names that the caller fills in.
' gbException carries a message together with an HResult, an error code or a property name.
' gbGlobalConfig and XmlSerializerX move objects through XmlSerializer: the first stores them as a
' string in the database, keyed by form id, and the second writes them to and reads them from a
' file path. gbLog is a bindable list of gbLogItem entries stamped with the local time, and
' gbReport keeps its report filter settings in one Data structure, raises PropertyChanged from
' each setter, and supports BeginEdit, CancelEdit and EndEdit by copying that structure.
Imports System.Data.SQLite
Imports QUATATIX.bradeRix.Common.Common
''' <summary>
''' The caller fills Fields, keyed by column name as SQLite reports it, with the text to show.
''' GetSqliteExceptionDetails then sets Table, constraint and ErrorMessage. A constraint message
''' that names a column missing from Fields throws KeyNotFoundException.
''' </summary>
Public Class ErrorDetailDiscription
    Public Table As String
    Public Field As String
    Public constraint As Constraints
    Public ErrorMessage As String
    Public Fields As Dictionary(Of String, String) = New Dictionary(Of String, String)

    ''' <summary>
    ''' Result code 19 is SQLite's constraint violation code. Only that case is parsed; every other
    ''' error keeps the exception's own message.
    ''' </summary>
    Public Sub GetSqliteExceptionDetails(ex As SQLiteException)
        Dim ErrObj As dbError = New dbError
        Select Case ex.ResultCode
            Case 19 'Constraint Error
                GetConstrainDetails(ex.Message)
            Case Else
                ErrorMessage = ex.Message
        End Select

    End Sub
    Private Sub GetConstrainDetails(msg As String)
        ' The second line of the message (index 1) reads "<constraint text>: <table>.<field>".
        ' A message without that line, as a foreign key failure gives, is shown as it is.
        Dim div As String() = msg.Split(ControlChars.Lf)
        If div.Length < 2 OrElse Not div(1).Contains(":") Then ErrorMessage = msg : Exit Sub
        ' Example: the line "UNIQUE constraint failed: Customer.Name" gives constm "UNIQUE
        ' constraint failed" and cm "Customer.Name", and then Table "Customer" and cm "Name". The
        ' part after the colon must hold a dot, or Split(".")(1) throws.
        Dim cm As String = div(1).Split(":")(1).Trim
        Dim constm As String = div(1).Split(":")(0).Trim
        Me.constraint = GetConstraintCode(constm)
        Me.Table = cm.Split(".")(0).Trim
        cm = cm.Split(".")(1).Trim
        ' The cases compare the constraint's numeric value. Any value other than 0 or 1 leaves
        ' ErrorMessage unset.
        Select Case Me.constraint
            Case 0 'unique Message
                Me.ErrorMessage = Me.Fields(cm) + " must've a unique value!"

            Case 1
                Me.ErrorMessage = Me.Fields(cm) + " is required!"
        End Select
    End Sub
    ''' <summary>
    ''' Maps the text before the colon to a Constraints value. Text that matches neither case
    ''' reaches the end of the function without a Return, so it yields the enum's default, zero.
    ''' </summary>
    Private Function GetConstraintCode(str As String) As Constraints
        Select Case str
            Case "UNIQUE constraint failed"
                Return Constraints.UNIQUE
            Case "NOT NULL constraint failed"
                Return Constraints.NOTNULL
            Case Else
        End Select
    End Function
End Class
''' <summary>
''' ErrorCode and PropertyName are set only by the constructors that take them; otherwise they stay
''' 0 and Nothing.
''' </summary>
Public Class gbException
    Inherits System.Exception
    Public Property ErrorCode As Integer
    Public Sub New()
        MyBase.New()
    End Sub
    Public Property PropertyName As String
    Public Sub New(message As String, Prop As String)
        MyBase.New(message)
        Me.PropertyName = Prop

    End Sub

    Public Sub New(message As String, HResult As Integer, ec As Integer)
        MyBase.New(message)
        ' HResult is set through the base class because Exception lets only derived types assign
        ' it.
        MyBase.HResult = HResult
        Me.ErrorCode = ec
    End Sub
    Public Sub New(message As String, HResult As Integer, Prop As String)
        MyBase.New(message)
        MyBase.HResult = HResult
        Me.PropertyName = Prop

    End Sub

    Public Sub New(message As String, HResult As Integer)
        MyBase.New(message)
        MyBase.HResult = HResult
    End Sub

    Public Sub New(message As String, inner As System.Exception)
        MyBase.New(message, inner)
    End Sub

End Class

''' <summary>
''' Settings for one form are stored as XML in the database under frmUID, and LoadfromDB must be
''' given the same type that was saved.
''' </summary>
Public Class gbGlobalConfig
    Public Property frmUID As String


    ''' <summary>
    ''' Serializes by Cfg's runtime type, so properties of a derived class are included. The row key
    ''' is Cfg.frmUID, not the FrmID argument.
    ''' </summary>
    Public Shared Sub SendToDB(ByRef DB As gbData.gbDatabase, FrmID As String, ByRef Cfg As gbGlobalConfig)
        Dim mstr As New IO.MemoryStream
        Dim srd As IO.StreamReader
        Dim ser As New System.Xml.Serialization.XmlSerializer(Cfg.GetType)
        ser.Serialize(mstr, Cfg)
        ' The stream must be rewound here: after Serialize the position is at the end, and
        ' ReadToEnd would return an empty string.
        mstr.Position = 0
        srd = New IO.StreamReader(mstr)

        DB.GlobalConfigToDB(Cfg.frmUID, srd.ReadToEnd, DB)

    End Sub


    ''' <summary>
    ''' Reads the stored XML text for FrmID, encodes it as UTF-8 bytes and deserializes it as type
    ''' T, and callers cast the returned Object to T. XML whose root element does not match T makes
    ''' Deserialize throw InvalidOperationException.
    ''' </summary>
    Public Shared Function LoadfromDB(ByRef DB As gbData.gbDatabase, FrmID As String, T As Type) As Object
        Dim mstr As New IO.MemoryStream
        Dim getByte As Byte()
        Dim obj As Object
        Dim ECoder As New Text.UTF8Encoding
        getByte = ECoder.GetBytes(DB.GlobalConfigSelectByFrmUID(FrmID))
        mstr.Write(getByte, 0, getByte.Length)
        ' Write leaves the position after the last byte, so it must go back to 0 before the
        ' serializer reads.
        mstr.Position = 0
        obj = Activator.CreateInstance(T)

        Dim ser As New System.Xml.Serialization.XmlSerializer(T)
        obj = ser.Deserialize(mstr)
        mstr.Close()
        Return obj
    End Function


End Class

Public Class gbLogItem
    Public Property TimeStamp As Date
    ''' <summary>
    ''' Several names share one value. For example, Update, Edited, Modify and ModifiedField all
    ''' equal Edit (2), so a stored Task of 2 cannot show which name the form used. Which name
    ''' ToString returns for a shared value is not defined.
    ''' </summary>
    Public Enum ActionENum
        Create = 1
        Edit = 2
        Delete = 3
        View = 4
        LogOn = 5
        LogOff = 6
        ' Other names the forms give the same actions.
        Add = Create
        Added = Create
        Created = Create
        CreateNew = Create
        Update = Edit
        Edited = Edit
        Modify = Edit
        ModifiedField = Edit
        Deleted = Delete
        UserAuth = LogOn
    End Enum

    Public Property Task As ActionENum

    ''' <summary>
    ''' Form Name invoking the Log 
    ''' </summary>
    Public Property Form As String
    Public Property User As Integer
    Public Property MasterID As Long
    Public Property MasterText As String
End Class

''' <summary>
''' Because it is a BindingList, each Add raises ListChanged, so bound controls show new entries at
''' once.
''' </summary>
Public Class gbLog
    Inherits ComponentModel.BindingList(Of gbLogItem)

    ''' <summary>
    ''' mid is widened to the Long MasterID. TimeStamp is the local machine time at the moment of
    ''' the call.
    ''' </summary>
    Public Sub AddEvent(frmName As String, UID As Integer, Tsk As gbLogItem.ActionENum, master As String, mid As Integer)
        Dim nli As New gbLogItem
        With nli
            .Form = frmName
            .TimeStamp = Now
            .User = UID
            .Task = Tsk
            .MasterText = master
            .MasterID = mid
        End With
        Me.Add(nli)
    End Sub


End Class

Public NotInheritable Class XmlSerializerX

    ''' <summary>
    ''' CloseOutput makes Close release the file as well, and an existing file at the path is
    ''' overwritten.
    ''' </summary>
    Public Shared Sub Serialize(Of T)(obj As T, sConfigFilePath As String)
        Dim Serializer As New System.Xml.Serialization.XmlSerializer(GetType(T))
        Dim PlainSettings = New System.Xml.XmlWriterSettings()
        PlainSettings.Indent = True
        PlainSettings.CloseOutput = True
        Dim xmlWriter = System.Xml.XmlWriter.Create(sConfigFilePath, PlainSettings)
        Serializer.Serialize(xmlWriter, obj)
        xmlWriter.Flush()
        xmlWriter.Close()
    End Sub

    ''' <summary>
    ''' xml is a file path, not XML text, and FileMode.Open throws if the file does not exist. If
    ''' the root element does not match T, the result is Nothing, which for a value type T is its
    ''' default.
    ''' </summary>
    Public Shared Function Deserialize(Of T)(xml As String) As T

        Dim Deserializer As New System.Xml.Serialization.XmlSerializer(GetType(T))
        Dim st2 As New IO.FileStream(xml, IO.FileMode.Open)
        Dim rder As New Xml.XmlTextReader(st2)
        If Deserializer.CanDeserialize(rder) Then
            Dim ret As Object = CType(Deserializer.Deserialize(rder), T)
            rder.Close()
            Return ret
        Else
            Return Nothing
        End If
    End Function


End Class
Public Class gbReport
    Implements System.ComponentModel.INotifyPropertyChanged, System.ComponentModel.IEditableObject
    Private Property MC As ActvieCompany
    Public Property ActiveFY As FinancialYear
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Holding every setting in one structure lets BeginEdit take a snapshot and CancelEdit restore
    ''' all fields with one assignment, since assigning a structure copies its fields. Table is a
    ''' reference, so the copy shares the same DataTable, and CancelEdit does not undo changes made
    ''' to its rows.
    ''' </summary>
    Structure Data
        Friend ReportName As String
        Friend ReportPeriod As ReportPeriodEnum
        Friend StartDate As Date
        Friend EndDate As Date
        Friend DateLoockUp As LookUpDateEnum
        Friend JobCardStatus As JobCardStatusEnum
        Friend Process As Integer
        Friend AccountID As Integer
        Friend AccountName As String
        Friend Acctype As Integer 'Account Type
        Friend GroupNature As Integer
        Friend ProcessStatus As ProcessStatusEnum
        Friend DelSatus As DeliveryStatusEnum
        Friend Prioirty As priorityEnum
        Friend Table As DataTable
        Friend SQL As String
        Friend Cancel As Boolean
        Friend VcType As Integer
        Friend TrialSatus As TrialStatusEmum
    End Structure
    ''' <summary>
    ''' Because CurrentData is a public field, code that writes CurrentData.X directly changes the
    ''' value without raising PropertyChanged and without the date recalculation that the
    ''' ReportPeriod setter does.
    ''' </summary>
    Public CurrentData As Data
    Private BackupData As Data
    ''' <summary>
    ''' True between BeginEdit and EndEdit or CancelEdit. A second BeginEdit while it is true keeps
    ''' the first snapshot.
    ''' </summary>
    Private inTxn As Boolean = False
    ''' <summary>
    ''' Sets only the financial year; MC stays Nothing with this constructor.
    ''' </summary>
    Public Sub New(ActiveFY As FinancialYear)
        _ActiveFY = ActiveFY
    End Sub
    ''' <summary>
    ''' Unlike the other constructor, it leaves Process unchanged. Setting ReportPeriod here runs
    ''' SetReportPeriod, which reads MC in case 1.
    ''' </summary>
    Public Sub SetDefault()
        Me.ReportPeriod = ReportPeriodEnum.Daily
        Me.ProcessStatus = 1
        Me.AccountID = -1
        Me.Prioirty = 0
        Me.DelSatus = DeliveryStatusEnum.Any
        Me.DateLoockUp = LookUpDateEnum.InvoiceDate
        Me.JobCardStatus = JobCardStatusEnum.Any
        Me.TrialSatus = TrialStatusEmum.Any
    End Sub
    ''' <summary>
    ''' MC and ActiveFY are set before ReportPeriod because that setter calls SetReportPeriod, which
    ''' reads MC.Company or ActiveFY to fill StartDate and EndDate.
    ''' </summary>
    Public Sub New(ByRef MCC As ActvieCompany)
        MC = MCC
        Me.ActiveFY = MC.ActiveFY
        Me.ReportPeriod = ReportPeriodEnum.Daily
        Me.ProcessStatus = ProcessStatusEnum.UnderProcess
        Me.AccountID = -1
        Me.Prioirty = 0
        Me.DelSatus = DeliveryStatusEnum.Any
        Me.DateLoockUp = LookUpDateEnum.InvoiceDate
        Me.JobCardStatus = JobCardStatusEnum.Any
        Me.TrialSatus = TrialStatusEmum.Any
        Me.Process = 0
    End Sub

    Public Property AccType() As Integer
        Get
            Return Me.CurrentData.Acctype
        End Get
        Set(value As Integer)
            Me.CurrentData.Acctype = value
        End Set
    End Property
    Public Property GroupNature() As AccTypes.GroupNatureEnum
        Get
            Return Me.CurrentData.GroupNature
        End Get
        Set(value As AccTypes.GroupNatureEnum)
            Me.CurrentData.GroupNature = value
        End Set
    End Property





    Property ReportTitle() As String
        Get
            Return Me.CurrentData.ReportName
        End Get
        Set(value As String)
            Me.CurrentData.ReportName = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("ReportName"))
        End Set
    End Property
    Property ReportPeriod() As ReportPeriodEnum
        Get
            Return Me.CurrentData.ReportPeriod
        End Get
        Set(value As ReportPeriodEnum)
            Me.CurrentData.ReportPeriod = value
            ' Me.StartDate, Me.EndDate and Me.ActiveFY are properties passed ByRef, so Visual
            ' Basic copies the results back through their setters after the call. This raises
            ' PropertyChanged for StartDate and EndDate as well, even when the period leaves them
            ' unchanged.
            SetReportPeriod(value, Me.StartDate, Me.EndDate, Me.ActiveFY)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("ReportPeriod"))
        End Set
    End Property
    Property StartDate() As Date
        Get
            Return Me.CurrentData.StartDate
        End Get
        Set(value As Date)
            Me.CurrentData.StartDate = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("StartDate"))
        End Set
    End Property
    Property EndDate() As Date
        Get
            Return Me.CurrentData.EndDate
        End Get
        Set(value As Date)
            Me.CurrentData.EndDate = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("EndDate"))
        End Set
    End Property
    Property DateLoockUp() As LookUpDateEnum
        Get
            Return Me.CurrentData.DateLoockUp
        End Get
        Set(value As LookUpDateEnum)
            Me.CurrentData.DateLoockUp = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("DateLoockUp"))
        End Set
    End Property
    Property JobCardStatus() As JobCardStatusEnum
        Get
            Return Me.CurrentData.JobCardStatus
        End Get
        Set(value As JobCardStatusEnum)
            Me.CurrentData.JobCardStatus = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("JobCardStatus"))
        End Set
    End Property
    Property Process() As Integer
        Get
            Return Me.CurrentData.Process
        End Get
        Set(value As Integer)
            Me.CurrentData.Process = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Process"))
        End Set
    End Property
    Property AccountName() As String
        Get
            Return Me.CurrentData.AccountName
        End Get
        Set(value As String)
            Me.CurrentData.AccountName = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("AccountName"))
        End Set
    End Property
    Property AccountID() As Integer
        Get
            Return Me.CurrentData.AccountID
        End Get
        Set(value As Integer)
            Me.CurrentData.AccountID = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("AccountID"))
        End Set
    End Property
    Property ProcessStatus() As ProcessStatusEnum
        Get
            Return Me.CurrentData.ProcessStatus
        End Get
        Set(value As ProcessStatusEnum)
            Me.CurrentData.ProcessStatus = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("ProcessStatus"))
        End Set
    End Property
    Property DelSatus() As DeliveryStatusEnum
        Get
            Return Me.CurrentData.DelSatus
        End Get
        Set(value As DeliveryStatusEnum)
            Me.CurrentData.DelSatus = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("DelSatus"))
        End Set
    End Property
    Property TrialSatus() As TrialStatusEmum
        Get
            Return Me.CurrentData.TrialSatus
        End Get
        Set(value As TrialStatusEmum)
            Me.CurrentData.TrialSatus = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("TrialSatus"))
        End Set
    End Property
    Property Prioirty() As priorityEnum
        Get
            Return Me.CurrentData.Prioirty
        End Get
        Set(value As priorityEnum)
            Me.CurrentData.Prioirty = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Prioirty"))
        End Set
    End Property
    Property VcType() As Integer
        Get
            Return Me.CurrentData.VcType
        End Get
        Set(value As Integer)
            Me.CurrentData.VcType = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("VcType"))
        End Set
    End Property
    Property Cancel() As Boolean
        Get
            Return Me.CurrentData.Cancel
        End Get
        Set(value As Boolean)
            Me.CurrentData.Cancel = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Cancel"))
        End Set
    End Property
    Property Table() As DataTable
        Get
            Return Me.CurrentData.Table
        End Get
        Set(value As DataTable)
            Me.CurrentData.Table = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Table"))
        End Set
    End Property
    Property SQL() As String
        Get
            Return Me.CurrentData.SQL
        End Get
        Set(value As String)
            Me.CurrentData.SQL = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("SQL"))
        End Set
    End Property

    ''' <summary>
    ''' IEditableObject: takes one snapshot of CurrentData per edit.
    ''' </summary>
    Public Sub BeginEdit() Implements ComponentModel.IEditableObject.BeginEdit
        If Not inTxn Then
            Me.BackupData = Me.CurrentData
            inTxn = True
        End If
    End Sub


    ''' <summary>
    ''' Restores the snapshot without raising PropertyChanged, so bound controls are not told that
    ''' the values changed back.
    ''' </summary>
    Public Sub CancelEdit() Implements ComponentModel.IEditableObject.CancelEdit
        If Me.inTxn Then
            Me.CurrentData = Me.BackupData
            inTxn = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the current values. Assigning Nothing to the structure resets every field of the
    ''' backup to its default.
    ''' </summary>
    Public Sub EndEdit() Implements ComponentModel.IEditableObject.EndEdit
        If inTxn Then
            Me.BackupData = Nothing
            inTxn = False
        End If
    End Sub
    ''' <summary>
    ''' rptPeriod is an Integer, so the cases match the enum's numeric value. Values outside 1 to 7
    ''' leave both dates as they were.
    ''' </summary>
    Private Sub SetReportPeriod(rptPeriod As Integer, ByRef startdate As Date, ByRef EndDate As Date, ByRef ActiveFY As FinancialYear)

        Select Case rptPeriod
            Case 1 'TODAY
                ' The company's date; a report made from the year alone has no company and takes
                ' the system date.
                startdate = If(MC.Company Is Nothing, Today, MC.Company.CurrentDate)
                EndDate = startdate
            Case 2 ' MTD
                ' MTD builds on the current StartDate and moves it to day 1 of its month. Day 0 of
                ' the next month is the last day of this one: a start in month 2 of a leap year
                ' gives day 29. In month 12, Month + 1 = 13 rolls into the next year, and day 0 is
                ' the 31st of month 12.
                startdate = DateSerial(startdate.Year, startdate.Month, 1)
                EndDate = (DateSerial(startdate.Year, startdate.Month + 1, 0))
            Case 3 'Q1
                GetQuaters(1, startdate, EndDate, ActiveFY)
            Case 4 ' Q2
                GetQuaters(2, startdate, EndDate, ActiveFY)
            Case 5
                GetQuaters(3, startdate, EndDate, ActiveFY)
            Case 6
                GetQuaters(4, startdate, EndDate, ActiveFY)
            Case 7
                ' Covers the whole financial year.
                startdate = ActiveFY.FyStartDate
                EndDate = ActiveFY.FyEndDate
        End Select
    End Sub
    ''' <summary>
    ''' Copies the start and end dates of quarter q from ActiveFY. A q outside 1 to 4 leaves d1 and
    ''' d2 unchanged.
    ''' </summary>
    Private Sub GetQuaters(q As Integer, ByRef d1 As Date, ByRef d2 As Date, ByRef ActiveFY As FinancialYear)
        Select Case q
            Case 1
                d1 = ActiveFY.Q1
                d2 = ActiveFY.Q1_ED
            Case 2
                d1 = ActiveFY.Q2
                d2 = ActiveFY.Q2_ED
            Case 3
                d1 = ActiveFY.Q3
                d2 = ActiveFY.Q3_ED
            Case 4
                d1 = ActiveFY.Q4
                d2 = ActiveFY.Q4_ED

        End Select
    End Sub

End Class
