Public Class QuickFindReportDialog
    Inherits System.ComponentModel.Component

    Public Sub New(container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor first, so InitializeComponent has
        ' completed before the container takes ownership.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
    End Sub
    ''' <summary>
    ''' Each dialog instance owns its own config object, and every ShowDialog call passes that same
    ''' instance on.
    ''' </summary>
    Public Property ReportConfig As New QuickFindReport
    ''' <summary>
    ''' This is passed through exactly as set, including Nothing if it was never assigned.
    ''' </summary>
    Public Property CustomersDatasource As DataTable

    Public Function ShowDialog() As Windows.Forms.DialogResult
        ' A new form is built on each call, so the form carries no state between calls.
        Dim frm As New frmQuickFind
        Return frm.ShowConfigReport(ReportConfig, CustomersDatasource)
    End Function
End Class
