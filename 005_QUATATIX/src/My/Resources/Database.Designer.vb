Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class for the database scripts that gbDatabase runs.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Database

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("QUATATIX.Database", GetType(Database).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  The tables, views and seed rows of a new database, statements separated by ";".
        '''</summary>
        Public Shared ReadOnly Property SqliteDBSchema() As String
            Get
                Return ResourceManager.GetString("SqliteDBSchema", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  What a database older than version 15004 lacks.
        '''</summary>
        Public Shared ReadOnly Property Update15004() As String
            Get
                Return ResourceManager.GetString("Update15004", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
