' Serializable voucher type record: Id, Title, ParentType and a Single IsReadOnly.
Imports QUATATIX.bradeRix.DB_Tables
<Serializable()> _
Public Class VoucherType
    Property Id As Integer
    Property Title As String
    Property ParentType As Integer
    Property IsReadOnly As Single
End Class
