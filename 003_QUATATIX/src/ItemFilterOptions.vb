''' <summary>
''' Lists the item columns that the item search can filter on, for a PropertyGrid drop-down.
''' </summary>
Public Class ItemFilterOptions
    Inherits ComponentModel.StringConverter

    Public Overrides Function GetStandardValuesSupported(context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(New String() {"ItemName", "code"})
    End Function

End Class
