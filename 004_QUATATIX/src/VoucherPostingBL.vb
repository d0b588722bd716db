' Holds a bindable list of voucher posting rows, with a separate list where rows can be set aside.
' New rows are numbered by their position in the list when added. Load is shared and does not fill
' an instance: it reads the postings for one voucher and posting type from the database and adds
' them to the given binding source. Lookup by account scans the list and returns the first match.
Imports System.ComponentModel
Imports QUATATIX.bradeRix.Common.Common

<Serializable()> _
Public Class VoucherPostingBL
    Inherits BindingList(Of VoucherPosting)
    ''' <summary>
    ''' MoveToTrash fills this list, but it leaves the row in the main list.
    ''' </summary>
    Public TrashedItems As List(Of VoucherPosting)
    'constructor
    Sub New()
        MyBase.New()
        TrashedItems = New List(Of VoucherPosting)
    End Sub
    Public Function AddNew() As VoucherPosting
        Dim x As New VoucherPosting()
        ' Adding through Items goes around BindingList, so no ListChanged event is raised.
        Me.Items.Add(x)
        ' The row is numbered after it is added, so the third row added to an empty list gets 3.
        x.sr = Me.Items.Count
        Return x
    End Function
    Public Sub MoveToTrash(ByVal p As VoucherPosting)
        TrashedItems.Add(p)
    End Sub
    ''' <summary>
    ''' Loads Collection with DB values
    ''' </summary>
    Shared Sub Load(ByVal VcID As Integer, ByVal PT As PostEnum, ByRef Database As bradeRix.gbDatabase, ByRef BSource As System.Windows.Forms.BindingSource)
        Dim dt As DataTable = CType(Database.VoucherPostingSelVcIdID_n_PostType(VcID, PT), DataTable)
        For Each dr In dt.Rows
            Dim r As New VoucherPosting
            r.Stat = RowState.UnChanged
            r.PkID = dr("PkID")
            r.FyID = dr("FyID")
            r.PostType = dr("PostType")
            r.VcType = dr("VcType")
            r.VcDate = dr("VcDate")
            r.VcId = dr("VcId")
            r.VcLineID = dr("VcLineID")
            r.sr = dr("sr")
            r.AccId = dr("AccId")
            r.amount = dr("amount")
            r.RefAccID = dr("RefAccID")
            r.AccName = dr("AccName")
            ' Missing or null custom strings become empty strings.
            If IsNothing(dr("CustomString1")) OrElse IsDBNull(dr("CustomString1")) Then
                r.CustomString1 = ""
            Else
                r.CustomString1 = dr("CustomString1")
            End If
            If IsNothing(dr("CustomString2")) OrElse IsDBNull(dr("CustomString2")) Then
                r.CustomString2 = ""
            Else
                r.CustomString2 = dr("CustomString2")
            End If
            ' If isChild is null in the database, it defaults to No.
            If Not IsDBNull(dr("isChild")) Then
                r.isChild = dr("isChild")
            Else
                r.isChild = YesNoEnum.No
            End If
            ' Each row is added to the binding source, which keeps the order of the table's rows.
            BSource.Add(r)
        Next
    End Sub
    Public Function FindPostingByAccID(ByVal Id As Long) As VoucherPosting
        Dim q = From v As VoucherPosting In Me
                    Where v.AccId = Id

        ' If several rows share the account id, only the first one found is returned.
        If q.Count > 0 Then Return q(0) Else Return Nothing
    End Function
End Class
