<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustInfo))
        Me.picCust = New System.Windows.Forms.PictureBox()
        Me.txtName = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.txtAge = New System.Windows.Forms.Label()
        Me.txtLastVisit = New System.Windows.Forms.Label()
        Me.txtBalance = New System.Windows.Forms.Label()
        Me.txtGender = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.LinkLabel()
        Me.txtMobile = New System.Windows.Forms.LinkLabel()
        CType(Me.picCust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picCust
        '
        Me.picCust.BackColor = System.Drawing.Color.White
        Me.picCust.Location = New System.Drawing.Point(12, 37)
        Me.picCust.Name = "picCust"
        Me.picCust.Size = New System.Drawing.Size(61, 58)
        Me.picCust.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCust.TabIndex = 0
        Me.picCust.TabStop = False
        '
        'txtName
        '
        Me.txtName.AutoEllipsis = True
        Me.txtName.BackColor = System.Drawing.Color.SteelBlue
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.White
        Me.txtName.Location = New System.Drawing.Point(8, 7)
        Me.txtName.Name = "txtName"
        Me.txtName.Padding = New System.Windows.Forms.Padding(2)
        Me.txtName.Size = New System.Drawing.Size(126, 20)
        Me.txtName.TabIndex = 1
        Me.txtName.Text = "Customer Name"
        Me.txtName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(5, 5)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(132, 179)
        Me.ShapeContainer1.TabIndex = 4
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.Color.White
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.Color.DeepSkyBlue
        Me.RectangleShape1.Location = New System.Drawing.Point(0, 0)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(132, 184)
        '
        'txtAge
        '
        Me.txtAge.AutoSize = True
        Me.txtAge.BackColor = System.Drawing.Color.White
        Me.txtAge.Location = New System.Drawing.Point(77, 55)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(26, 13)
        Me.txtAge.TabIndex = 5
        Me.txtAge.Text = "Age"
        '
        'txtLastVisit
        '
        Me.txtLastVisit.AutoSize = True
        Me.txtLastVisit.BackColor = System.Drawing.Color.White
        Me.txtLastVisit.Location = New System.Drawing.Point(11, 148)
        Me.txtLastVisit.Name = "txtLastVisit"
        Me.txtLastVisit.Size = New System.Drawing.Size(49, 13)
        Me.txtLastVisit.TabIndex = 7
        Me.txtLastVisit.Text = "Last Visit"
        '
        'txtBalance
        '
        Me.txtBalance.BackColor = System.Drawing.Color.Lavender
        Me.txtBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalance.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtBalance.Location = New System.Drawing.Point(7, 164)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Padding = New System.Windows.Forms.Padding(2)
        Me.txtBalance.Size = New System.Drawing.Size(127, 20)
        Me.txtBalance.TabIndex = 8
        Me.txtBalance.Text = "0.00"
        Me.txtBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGender
        '
        Me.txtGender.AutoSize = True
        Me.txtGender.BackColor = System.Drawing.Color.White
        Me.txtGender.Location = New System.Drawing.Point(76, 36)
        Me.txtGender.Name = "txtGender"
        Me.txtGender.Size = New System.Drawing.Size(30, 13)
        Me.txtGender.TabIndex = 9
        Me.txtGender.Text = "Male"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Image = CType(resources.GetObject("txtEmail.Image"), System.Drawing.Image)
        Me.txtEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtEmail.Location = New System.Drawing.Point(11, 125)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Padding = New System.Windows.Forms.Padding(0)
        Me.txtEmail.Size = New System.Drawing.Size(123, 19)
        Me.txtEmail.TabIndex = 10
        Me.txtEmail.TabStop = True
        Me.txtEmail.Text = "Send Email"
        Me.txtEmail.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Image = CType(resources.GetObject("txtMobile.Image"), System.Drawing.Image)
        Me.txtMobile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtMobile.Location = New System.Drawing.Point(11, 105)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Padding = New System.Windows.Forms.Padding(0)
        Me.txtMobile.Size = New System.Drawing.Size(123, 20)
        Me.txtMobile.TabIndex = 11
        Me.txtMobile.TabStop = True
        Me.txtMobile.Text = "Send SMS"
        Me.txtMobile.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'CustInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtGender)
        Me.Controls.Add(Me.txtBalance)
        Me.Controls.Add(Me.txtLastVisit)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.picCust)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "CustInfo"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(142, 189)
        CType(Me.picCust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picCust As System.Windows.Forms.PictureBox
    Friend WithEvents txtName As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents txtAge As System.Windows.Forms.Label
    Friend WithEvents txtLastVisit As System.Windows.Forms.Label
    Friend WithEvents txtBalance As System.Windows.Forms.Label
    Friend WithEvents txtGender As Label
    Friend WithEvents txtEmail As LinkLabel
    Friend WithEvents txtMobile As LinkLabel
End Class
