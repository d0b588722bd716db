<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gbButton
    Inherits System.Windows.Forms.Button

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'gbButton
        '
        Me.BackColor = System.Drawing.Color.White
        Me.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UseVisualStyleBackColor = False
        Me.ResumeLayout(False)

    End Sub

End Class
