' Holds the criteria for a quick find: where to look, an invoice number, a find-by choice, a
' search term and a customer ID. They are exposed as bindable properties that raise
' PropertyChanged. All values live in the Data structure, and IEditableObject is implemented by
' copying that whole structure to a backup and back.
Imports QUATATIX.bradeRix.Common.Common

Public Class QuickFindReport
    Implements System.ComponentModel.INotifyPropertyChanged, System.ComponentModel.IEditableObject

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
                Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Assigning these fields directly, rather than through the properties, raises no
    ''' PropertyChanged.
    ''' </summary>
    Public CurrentData As Data
    Private BackupData As Data
    ''' <summary>
    ''' True between BeginEdit and EndEdit or CancelEdit. It makes nested BeginEdit calls keep the
    ''' first backup.
    ''' </summary>
    Private inTxn As Boolean = False

    ''' <summary>
    ''' Because this is a structure, assigning it copies all five fields. That is why one assignment
    ''' is enough to back up or restore the state.
    ''' </summary>
    Public Structure Data
        Friend LookIN As Integer
        Friend InvoiceNumber As String
        Friend FindBy As Integer
        Friend SearchTerm As String
        Friend CustomerID As Integer
    End Structure

    ''' <summary>
    ''' The enum is stored as its Integer value, so any integer placed in CurrentData.LookIN comes
    ''' back cast to QuickFindLookINEnum.
    ''' </summary>
    Public Property LookIN() As QuickFindLookINEnum
        Get
            Return CType(CurrentData.LookIN, QuickFindLookINEnum)
        End Get
        Set(ByVal value As QuickFindLookINEnum)
            CurrentData.LookIN = CType(value, Integer)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("LookIN"))
        End Set
    End Property

    Public Property InvoiceNumber() As String
        Get
            Return CurrentData.InvoiceNumber
        End Get
        Set(ByVal value As String)
            CurrentData.InvoiceNumber = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("InvoiceNumber"))
        End Set
    End Property


    ''' <summary>
    ''' Stored as an Integer in CurrentData.FindBy and cast back to QuickFindFindByEnum when read.
    ''' </summary>
    Public Property FindBy() As QuickFindFindByEnum
        Get
            Return CType(CurrentData.FindBy, QuickFindFindByEnum)
        End Get
        Set(ByVal value As QuickFindFindByEnum)
            CurrentData.FindBy = CType(value, Integer)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("FindBy"))
        End Set
    End Property


    Public Property SearchTerm() As String
        Get
            Return CurrentData.SearchTerm
        End Get
        Set(ByVal value As String)
            CurrentData.SearchTerm = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("SearchTerm"))
        End Set
    End Property


    Public Property CustomerID() As Integer
        Get
            Return CurrentData.CustomerID
        End Get
        Set(ByVal value As Integer)
            CurrentData.CustomerID = value
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("CustomerID"))
        End Set
    End Property

    ''' <summary>
    ''' Only the first call in a transaction takes the backup. For example, if SearchTerm is "abc",
    ''' BeginEdit runs, SearchTerm is set to "xyz", and BeginEdit runs again, the backup still holds
    ''' "abc".
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If inTxn = False Then
            BackupData = CurrentData
            inTxn = True
        End If
    End Sub

    ''' <summary>
    ''' Continuing that example, CancelEdit makes SearchTerm "abc" again. Because the structure is
    ''' replaced wholesale, no PropertyChanged is raised for the restored values.
    ''' </summary>
    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTxn = True Then
            CurrentData = BackupData
            inTxn = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTxn = True Then
            ' Resets the backup structure to default field values (zeros and Nothing). CurrentData
            ' keeps the edited values.
            BackupData = Nothing
            inTxn = False
        End If
    End Sub

End Class
