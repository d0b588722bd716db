' Fills a customer summary control from one data row and a balance: photo, name, mobile, email,
' age, balance, gender and previous visit. The constructor fills it once after
' InitializeComponent, and UpdateInfo refills it for another row. UpdateInfo also clears mobile
' and email and shows "NA" for a missing age, so values from an earlier row do not stay on screen.
Imports QUATATIX.bradeRix.Common

Public Class CustInfo
    Public Sub UpdateInfo(ByVal r As DataRowView, ByVal Bal As Decimal)
        ' When no image is found for the row, a bundled default picture is used instead.
        Dim ac As Image = GetImageFromPath(r("imageid"))
        If (Not IsNothing(ac)) Then
            Me.picCust.Image = ac
        Else
            Me.picCust.Image = My.Resources.files.default_medium
        End If
        Dim h As Common.HonorificsEum = r("honorific")
        ' The name is the honorific's description, then a space, then the title.
        Me.txtName.Text = EnumHelper.GetDescription(h) + " " & r("title")
        ' A null mobile or email clears the link's text.
        If Not IsDBNull(r("mobile")) Then txtMobile.Text = r("mobile") Else txtMobile.Text = String.Empty
        If Not IsDBNull(r("email")) Then txtEmail.Text = r("email") Else txtEmail.Text = String.Empty
        If Not IsDBNull(r("dob")) Then
            ' A missing birth date shows "NA" instead of the previous row's age.
            txtAge.Text = GetCurrentAge(r("dob")) & " Yrs."
        Else
            txtAge.Text = "NA"
        End If


        Me.txtBalance.Text = GetBalanceWithCur(Bal)
        Dim Gend As Common.GenderEnum = r("gender")
        txtGender.Text = EnumHelper.GetDescription(Gend)

        If Not IsDBNull(r("PrvVisitDate")) Then
            ' The visit date is shown as a short date.
            Me.txtLastVisit.Text = "Prv. Visit " & FormatDateTime(CDate(r("PrvVisitDate")), DateFormat.ShortDate)
        Else
            Me.txtLastVisit.Text = "No Prv. Visit"
        End If


    End Sub

    Public Sub New(ByVal r As DataRowView, ByVal Bal As Decimal)

        ' This call is required by the designer.
        InitializeComponent()
        Dim ac As Image = GetImageFromPath(r("imageid"))
        If (Not IsNothing(ac)) Then
            Me.picCust.Image = ac
        Else
            Me.picCust.Image = My.Resources.files.default_medium
        End If
        Dim h As Common.HonorificsEum = r("honorific")
        Me.txtName.Text = EnumHelper.GetDescription(h) + " " & r("title")
        Me.txtBalance.Text = GetBalanceWithCur(Bal)
        ' With no UpdateInfo-style reset here, a null value keeps the designer's text.
        If Not IsDBNull(r("mobile")) Then txtMobile.Text = r("mobile")
        If Not IsDBNull(r("email")) Then txtEmail.Text = r("email")
        If Not IsDBNull(r("dob")) Then txtAge.Text = GetCurrentAge(r("dob")) & " Yrs."
        Dim Gend As Common.GenderEnum = r("gender")
        txtGender.Text = EnumHelper.GetDescription(Gend)
        If Not IsDBNull(r("PrvVisitDate")) Then
            Me.txtLastVisit.Text = "Prv. Visit " & FormatDateTime(CDate(r("PrvVisitDate")), DateFormat.ShortDate)
        Else
            Me.txtLastVisit.Text = "No Prv. Visit"
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CustInfo_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
