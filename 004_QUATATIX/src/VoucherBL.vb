' Serializable bindable list of Voucher objects, adding no members.
Imports QUATATIX.bradeRix.DB_Tables
<Serializable()> _
Public Class VoucherBL
    Inherits System.ComponentModel.BindingList(Of Voucher)
End Class
