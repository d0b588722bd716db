<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gbTextBox
    Inherits System.Windows.Forms.TextBox

    'Control overrides dispose to clean up the component list.
    <Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'gbTextBox
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ResumeLayout(False)

    End Sub

End Class
