''' <summary>
''' Carries a summary cell label, its row and column indexes, and mouse event data.
''' </summary>
Public Class SummaryRowEventArgs
    Inherits System.EventArgs

    Public Property SummaryCell As gbLabel
    Public Property RowIndex As Integer
    Public Property ColumnIndex As Integer
    Public Property MouseEvent As MouseEventArgs
End Class
