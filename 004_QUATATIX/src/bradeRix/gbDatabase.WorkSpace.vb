Imports System.Data.SQLite
Imports System.Net.Mail
Imports QUATATIX.bradeRix.Common

Namespace bradeRix
    ''' <summary>
    ''' represent an interface to handle all Database action
    ''' </summary>
    ''' <remarks></remarks>
    Partial Public Class gbDatabase

        ''' <summary>
        ''' used to represent Work Spce const values
        ''' </summary>
        ''' <remarks></remarks>
        Public Structure WorkSpace
            ''' <summary>
            ''' Every path is relative with no drive or leading slash, so it resolves against the
            ''' process's current directory. The constants are joined with a Windows backslash when
            ''' compiled, so DatabaseFile is "Quatatix Data\kara.gsqdb".
            ''' </summary>
            Public Const File As String = "Quatatix Data"
            Public Const DatabaseFile As String = File & "\" & "kara.gsqdb"
            Public Const Catalogs As String = File & "\" & "Catalogs"
            Public Const HandNotes As String = File & "\" & "Handnotes"
            Public Const Pictures As String = File & "\" & "Pictures"
            Public Const Reports As String = File & "\" & "Reports"
            Public Const ReportsConfig As String = Reports & "\" & "Config"
            Public Const ReportsFiles As String = Reports & "\" & "Files"
            Public Const Assets As String = File & "\" & "Assets"
            Public Const Workspace As String = File & "\" & "Workspace"
            Public Const FormConfig As String = Workspace & "\" & "Forms"
            ''' <summary>
            ''' Logs sits under Workspace, not directly under File, so ActionLogFile is "Quatatix
            ''' Data\Workspace\Logs\action.xml".
            ''' </summary>
            Public Const Logs As String = Workspace & "\" & "Logs"
            Public Const CmpLogo96X96 As String = Assets & "\" & "CMPLOGO96X96.JPG"
            Public Const CmpLogo48X48 As String = Assets & "\" & "CMPLOGO48X48.JPG"
            Public Const CmpLogo24X24 As String = Assets & "\" & "CMPLOGO24X24.JPG"
            Public Const ActionLogFile As String = Logs & "\" & "action.xml"
        End Structure
    End Class
End Namespace
