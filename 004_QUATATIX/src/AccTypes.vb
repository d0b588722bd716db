''' <summary>
''' Account types. GroupNature says whether an account's balance goes to the profit and loss
''' statement (PL) or to the balance sheet (BS); the value is stored in account.GroupNature and
''' acctypes.GroupNature. BL, Assets and Dr are the names some callers give the balance sheet group.
''' </summary>
Public Class AccTypes
    Public Enum GroupNatureEnum
        PL = 1
        BS = 2
        BL = BS
        Assets = BS
        Dr = BS
    End Enum
End Class
