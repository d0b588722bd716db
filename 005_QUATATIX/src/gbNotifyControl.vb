Imports System.Windows.Forms

''' <summary>
''' Shows a hosted control in a borderless drop-down at the bottom-right of the primary screen. It
''' fades the drop-down in on each timer tick and closes it after TimeOut seconds.
''' </summary>
Public Class gbNotifyControl : Implements IDisposable

    Dim TimeSpend As Integer
    Dim TsHost As ToolStripControlHost
    Dim TsDropDown As ToolStripDropDown
    Public Property Guest As Control
    Public TimeOut As Integer = 5
    Public WithEvents Timer As New Timer
    Private Property Location As Point
    Public Sender As Form

    ''' <summary>
    ''' Resets the elapsed count and opacity, so every call restarts the fade-in and the countdown.
    ''' </summary>
    Public Sub Show()
        If TsDropDown IsNot Nothing Then
            TimeSpend = 0
            TsDropDown.Opacity = 0
            Timer.Enabled = True
            ' With AutoClose off, clicks elsewhere do not dismiss it; only Hide, directly or from
            ' the timer, closes it.
            TsDropDown.AutoClose = False
            TsDropDown.Show(Sender, Location)
        End If
    End Sub

    Public Sub Hide()
        If TsDropDown IsNot Nothing Then
            TimeSpend = 0
            Timer.Enabled = False
            TsDropDown.Close()
        End If
    End Sub

    Public Sub New(ByRef G As Control, ByRef s As Form)
        Me.Sender = s

        TsHost = New ToolStripControlHost(G)
        TsHost.AutoSize = True

        TsDropDown = New ToolStripDropDown
        TsDropDown.AutoClose = False
        TsDropDown.Items.Add(TsHost)
        TsDropDown.AllowTransparency = True
        TsDropDown.Opacity = 0
        ' Laid out, the drop-down takes the guest in and scales it to its font (under Mono to about
        ' 1.4 times its designed size); the host follows it and the place is taken from that size.
        TsDropDown.PerformLayout()

        ' Puts the guest's bottom-right corner on the working area's edges, using the guest's size
        ' after layout. For example, a 1920×1040 area and a 300×100 guest give (1620, 940).
        Dim ws As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim Y As Integer = ws.Bottom - G.Height
        Dim X As Integer = ws.Width - G.Width
        Me.Location = New Point(X, Y)

    End Sub

    ''' <summary>
    ''' The Timer Interval is left at its 100 ms default, and each tick adds 100. With TimeOut 5,
    ''' the check sees 5000 on the 51st tick and hides, and opacity reaches 1 after five ticks. An
    ''' exact match is needed, which works because TimeOut*1000 is always a multiple of 100.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As System.EventArgs) Handles Timer.Tick
        If TimeSpend = TimeOut * 1000 Then Hide()

        If TsDropDown.Opacity < 1 Then
            TsDropDown.Opacity += 0.2
        End If


        TimeSpend += 100
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Releases the timer, host and drop-down directly. Guest is disposed only if a caller assigned
    ''' it, since New does not set it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Timer.Dispose()
        Me.TsHost.Dispose()
        Me.TsDropDown.Dispose()
        If Me.Guest IsNot Nothing Then Me.Guest.Dispose()
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
