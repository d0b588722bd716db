''' <summary>
''' System settings: the default delivery and trial margins of a new invoice, the default report
''' period, whether the current date follows the computer's date, and the print setup. The user
''' authentication setting belongs to frmAdmin and the database version to the updates.
''' </summary>
Public Class frmConfig

    ''' <summary>
    ''' SaveConfig only updates rows that exist, so a setting whose row is missing is inserted here
    ''' with its defaults before it is used.
    ''' </summary>
    Private Function Setting(ByVal id As SysConfigEnum) As SysConfig
        Dim s As SysConfig = MyCompany.SysConfig.Item(id)
        If IsNothing(s) Then
            s = New SysConfig With {.ID = id}
            s.Save(MyCompany.Database)
            MyCompany.SysConfig.Add(s)
        End If
        Return s
    End Function

    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtReportPeriod.DisplayMember = "Value"
        txtReportPeriod.ValueMember = "Key"
        txtReportPeriod.DataSource = EnumHelper.ToList(GetType(ReportPeriodEnum), False)

        txtDelMargin.Value = Setting(SysConfigEnum.DelDateMargin).IntVal
        txtTrialMargin.Value = Setting(SysConfigEnum.TrialDateMargin).IntVal
        ' The list's keys are enum members, so the stored number is cast to the enum to be found.
        txtReportPeriod.SelectedValue = CType(Setting(SysConfigEnum.ReportDefaultPeriod).IntVal, ReportPeriodEnum)
        chkRealTimeDate.Checked = Setting(SysConfigEnum.RealTimeCurrentDate).IntVal <> 0

        ' Read afresh, as the print routines do, so the form shows what is stored.
        MyCompany.PrintSetup = MyCompany.Database.PrintSetupSelect()
        txtLogoPath.Text = MyCompany.PrintSetup.LogoPath
        chkPrintMsrForm.Checked = MyCompany.PrintSetup.PrintMsrFormAfterSave
    End Sub

    Private Sub cmdSelLogo_Click(sender As Object, e As EventArgs) Handles cmdSelLogo.Click
        If txtLogoPath.Text <> "" Then ofdLogo.FileName = txtLogoPath.Text
        If ofdLogo.ShowDialog = Windows.Forms.DialogResult.OK Then txtLogoPath.Text = ofdLogo.FileName
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' The number boxes take their typed text as Value only when validated.
        Me.ValidateChildren()
        If txtDelMargin.Value < 0 Or txtTrialMargin.Value < 0 Then
            manager.MsgBox("The date margins cannot be negative.", MsgBoxStyle.OkOnly, "") : txtDelMargin.Focus() : Exit Sub
        End If
        If IsNothing(txtReportPeriod.SelectedValue) Then
            manager.MsgBox("Please select the default report period.", MsgBoxStyle.OkOnly, "") : txtReportPeriod.Focus() : Exit Sub
        End If

        Try
            Setting(SysConfigEnum.DelDateMargin).IntVal = CInt(txtDelMargin.Value)
            Setting(SysConfigEnum.TrialDateMargin).IntVal = CInt(txtTrialMargin.Value)
            Setting(SysConfigEnum.ReportDefaultPeriod).IntVal = Convert.ToInt32(txtReportPeriod.SelectedValue)
            Setting(SysConfigEnum.RealTimeCurrentDate).IntVal = IIf(chkRealTimeDate.Checked, 1, 0)
            SysConfigBL.SaveConfig(MyCompany.SysConfig, MyCompany.Database)

            ' An empty path is stored as NULL, which the print routines skip.
            MyCompany.PrintSetup.LogoPath = IIf(txtLogoPath.Text.Trim = "", Nothing, txtLogoPath.Text.Trim)
            MyCompany.PrintSetup.PrintMsrFormAfterSave = chkPrintMsrForm.Checked
            MyCompany.Database.PrintSetupUpdate(MyCompany.PrintSetup)
        Catch ex As Exception
            manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
            ' What was not saved is dropped from memory too, so the program keeps using what is
            ' stored.
            SysConfigBL.Fill(MyCompany.SysConfig, MyCompany.Database)
            MyCompany.PrintSetup = MyCompany.Database.PrintSetupSelect()
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
End Class
