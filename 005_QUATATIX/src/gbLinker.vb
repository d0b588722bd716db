Imports QUATATIX.bradeRix.Common.Common

''' <summary>
''' Class for communication between two forms 
''' </summary>
''' <remarks></remarks>
Public Class gbLinker
    ''' <summary>
    ''' Set operation to be performed when message notifyied 
    ''' </summary>
    ''' <remarks></remarks>
    Enum gbTask
        ''' <summary>
        ''' do nothing
        ''' </summary>
        ''' <remarks></remarks>
        BreakLink
        ''' <summary>
        ''' Update Parent DataGrid 
        ''' </summary>
        ''' <remarks></remarks>
        UpdateParentDG
        ''' <summary>
        ''' Open New Form by sender
        ''' Server give Form Name By setting UserMessage
        ''' </summary>
        ''' <remarks></remarks>
        OpenNewForm
        ' Other names the parents give the same tasks.
        AddNew = OpenNewForm
        cCancelledNew = OpenNewForm
        CREATENEW = OpenNewForm
        Create = OpenNewForm
        Update = UpdateParentDG
        cSaved = UpdateParentDG
        DATABASEUPDATE = UpdateParentDG
        RefreshParent = UpdateParentDG
        RemoveChild = BreakLink
        cReleased = BreakLink
        CLOSECHILD = BreakLink
        Close = BreakLink
        ChildClosed = BreakLink
        RemoveMe = BreakLink
    End Enum

    Public Event ChildNotifying(e As gbLinkerUpdateEvent)

    Public Property OwnerForm As Form
    Public Property UserMessage As String
    Public Property UpdatedRowID As Long
    Public Property Stat As RowState
    Public ChildLinkers As New Collection
    

    Public Sub New(ByRef Parent As Form)
        Me.OwnerForm = Parent
    End Sub

    Public Function CloseAllChilds() As Boolean
        For Each Child As ChildLinker In Me.ChildLinkers
            If Not IsNothing(Child.Form) Then
                Child.Form.Activate()

                If manager.MsgBox("Would you like to close form " & Child.Form.Text, MsgBoxStyle.YesNo, "") = DialogResult.Yes Then
                    Child.Form.Close()
                Else
                    Return True
                End If

            End If
        Next
        Return False
    End Function

    Public Sub NotifyLinker(ByRef C As ChildLinker, t As gbTask, Tag As Object)
        Dim E As New gbLinkerUpdateEvent
        E.Child = C
        E.TaskPerform = t
        E.Tag = Tag
        RaiseEvent ChildNotifying(E)
    End Sub

    Public Function AddChild(ByRef f As Form) As ChildLinker
        Dim Child As New ChildLinker(Me, f)
        Me.ChildLinkers.Add(Child, Child.UID)
        Return Child
    End Function

    Public Sub RemoveChild(ByRef C As ChildLinker)
        Try
            Me.ChildLinkers.Remove(C.UID)
        Catch ex As Exception

        End Try
    End Sub

End Class
