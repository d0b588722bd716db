Imports System.ComponentModel
Imports System.Drawing.Design

''' <summary>
''' PropertyGrid editor for a long text such as the invoice's terms: the ... button opens
''' frmRTFeditor, and Cancel keeps the old value.
''' </summary>
Public Class RichTextEditor
    Inherits UITypeEditor

    Public Overrides Function GetEditStyle(context As ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function

    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        Dim text As String = Convert.ToString(value)
        If New frmRTFeditor().SetText(text) = DialogResult.OK Then Return text
        Return value
    End Function
End Class
