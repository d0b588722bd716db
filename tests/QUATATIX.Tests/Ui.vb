Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Drives the program's forms the way a user does: answers the dialogs that a form opens and
''' clicks its controls. A dialog is answered by a timer that runs inside the dialog's own message
''' loop, so the program's modal code runs unchanged.
''' </summary>
Public Module Ui

    ''' <summary>
    ''' Runs answer once on the next shown form of type T (a dialog the code under test opens).
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If TypeOf f Is T AndAlso f.Visible Then
                        tmr.Stop()
                        tmr.Dispose()
                        answer(DirectCast(f, T))
                        Exit For
                    End If
                Next
            End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Answers every message box of the program with its default button, a question with No, and
    ''' keeps its text.
    ''' </summary>
    Public Messages As New List(Of String)
    ''' <summary>
    ''' When set, a question (Yes and No) is answered Yes instead of No.
    ''' </summary>
    Public SayYes As Boolean
    Private WithEvents MsgTimer As Timer

    Public Sub AnswerMessages()
        Messages.Clear()
        SayYes = False
        If MsgTimer Is Nothing Then MsgTimer = New Timer With {.Interval = 50}
        MsgTimer.Start()
    End Sub

    Private Sub MsgTimer_Tick(sender As Object, e As EventArgs) Handles MsgTimer.Tick
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmMsgBox AndAlso f.Visible Then
                Dim m = DirectCast(f, frmMsgBox)
                Messages.Add(m.lblMessage.Text)
                If SayYes AndAlso m.cmdYes.Visible Then
                    m.cmdYes.PerformClick()
                ElseIf m.cmdNo.Visible Then
                    m.cmdNo.PerformClick()
                ElseIf f.AcceptButton IsNot Nothing Then
                    f.AcceptButton.PerformClick()
                Else
                    f.Close()
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clicks a control: a button by PerformClick, any other control through its Click event.
    ''' </summary>
    Public Sub Click(ByVal c As Control)
        If TypeOf c Is IButtonControl Then
            DirectCast(c, IButtonControl).PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>
    ''' A left click at a point of a control (in its client coordinates), sent to it as the window
    ''' system's button down and up messages, so that the control finds what lies at that place.
    ''' </summary>
    Public Sub ClickAt(ByVal c As Control, ByVal x As Integer, ByVal y As Integer)
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each msg In {&H201, &H202}
            wndProc.Invoke(c, {System.Windows.Forms.Message.Create(c.Handle, msg, New IntPtr(If(msg = &H201, 1, 0)), New IntPtr(y << 16 Or x))})
        Next
    End Sub

    ''' <summary>
    ''' Raises one of a control's events through its protected On... method, e.g. a double click:
    ''' Raise(list, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)).
    ''' </summary>
    Public Sub Raise(ByVal c As Object, ByVal onMethod As String, ByVal e As EventArgs)
        c.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                              Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Unless disposed first, lets the program open more connections to a server after 5 seconds:
    ''' a request still waiting there for one of its two connections then goes on instead of
    ''' failing after its 100 s timeout, so a test that checks the time fails fast.
    ''' </summary>
    Public Function FreeConnectionsLater(ByVal url As String) As IDisposable
        Return New Threading.Timer(Sub(s) Net.ServicePointManager.FindServicePoint(New Uri(url)).ConnectionLimit = 100, Nothing, 5000, Threading.Timeout.Infinite)
    End Function

    ''' <summary>
    ''' An empty folder for the program's data.
    ''' </summary>
    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "quatatix-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Module
