<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddBookmark
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddBookmark))
        Me.lnkAdd = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'lnkAdd
        '
        Me.lnkAdd.AutoSize = True
        Me.lnkAdd.Image = CType(resources.GetObject("lnkAdd.Image"), System.Drawing.Image)
        Me.lnkAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkAdd.Location = New System.Drawing.Point(3, 0)
        Me.lnkAdd.Name = "lnkAdd"
        Me.lnkAdd.Size = New System.Drawing.Size(120, 29)
        Me.lnkAdd.TabIndex = 0
        Me.lnkAdd.TabStop = True
        Me.lnkAdd.Text = "Add to bookmarks"
        Me.lnkAdd.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'AddBookmark
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lnkAdd)
        Me.Name = "AddBookmark"
        Me.Size = New System.Drawing.Size(150, 33)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lnkAdd As System.Windows.Forms.LinkLabel
End Class
