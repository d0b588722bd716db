''' <summary>
''' Label used as a clickable box: while the pointer is over it, it takes HourBackColor and
''' HourForeColor, and its own colours come back when the pointer leaves.
''' </summary>
Public Class gbBoxLabel

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Form Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Colours shown while the pointer is over the label ("hover").
    ''' </summary>
    Public Property HourBackColor As Color = Color.Orange
    Public Property HourForeColor As Color = Color.White
    Dim PrvBackColor As Color
    Dim PrvForeColor As Color
    Dim isHover As Boolean = False

    Private Sub gbBoxLabel_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        If isHover Then Exit Sub
        ' Saved on every enter, so colours set by code while the pointer was away come back.
        PrvBackColor = BackColor
        PrvForeColor = ForeColor
        isHover = True
        BackColor = HourBackColor
        ForeColor = HourForeColor
    End Sub

    Private Sub gbBoxLabel_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        If Not isHover Then Exit Sub
        isHover = False
        BackColor = PrvBackColor
        ForeColor = PrvForeColor
    End Sub
End Class
