' Customer type record holding a key, title and row state; the constructor starts every instance
' in the Inactive row state.
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common

Public Class CustomerType
    Implements INotifyPropertyChanged

    Public Sub New()
        Stat = Common.RowState.Inactive
    End Sub

    Public Property Stat As Common.RowState

    Public Property PkID As Integer

    Public Property Title As String
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

End Class
