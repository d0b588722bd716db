Imports System.ComponentModel
Imports System.Drawing.Design
Namespace Configurations
    ''' <summary>
    ''' PropertyGrid editor for a report path: the ... button opens a file dialog for report files
    ''' (*.mrt), starting in the folder of the current path, or in DefaultReportPath when the path
    ''' is empty. A file under the program's working folder is returned relative to it, as the
    ''' default paths are written (e.g. Default\Reports\INV002.mrt). Cancel keeps the old value.
    ''' </summary>
    Public Class FileLocationEditor
        Inherits UITypeEditor

        Public Overrides Function GetEditStyle(context As ITypeDescriptorContext) As UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal
        End Function

        Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
            Dim current As String = Convert.ToString(value)
            Dim folder As String = If(current = "", DefaultReportPath, IO.Path.GetDirectoryName(current))
            Using dlg As New OpenFileDialog
                dlg.Filter = "Report files (*.mrt)|*.mrt|All files (*.*)|*.*"
                dlg.CheckFileExists = True
                If folder <> "" AndAlso IO.Directory.Exists(folder) Then dlg.InitialDirectory = IO.Path.GetFullPath(folder)
                If current <> "" Then dlg.FileName = IO.Path.GetFileName(current)
                If dlg.ShowDialog() <> DialogResult.OK Then Return value
                Dim baseDir As String = IO.Path.GetFullPath(Environment.CurrentDirectory).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
                If dlg.FileName.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
                    Return dlg.FileName.Substring(baseDir.Length)
                End If
                Return dlg.FileName
            End Using
        End Function
    End Class
End Namespace
