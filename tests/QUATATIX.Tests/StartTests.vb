Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' The program's start as modMain and frmMain run it.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartTests

    <Test>
    Public Sub FirstRunMakesCompanyYearAndOpensDashboard()
        Dim folder = Ui.NewFolder()
        Ui.AnswerMessages()
        Ui.WhenShown(Of frmRestore)(Sub(f) Ui.Click(f.lblNew))
        Assert.That(OpenCompany(folder), Iz.True)
        Assert.That(MyCompany.User.id, Iz.EqualTo(1))

        Ui.WhenShown(Of frmCompany)(
            Sub(f)
                f.txtTitle.Text = "Stitch Well"
                f.txtCulture.SelectedValue = "en-GB"
                Ui.Click(f.cmdSave)
            End Sub)
        Ui.WhenShown(Of frmFY)(
            Sub(f)
                f.txtBookName.Text = "First year"
                Ui.Click(f.cmdSave)
            End Sub)
        Dim main As New frmMain
        main.Show()

        Assert.That(MyCompany.Company.Title, Iz.EqualTo("Stitch Well"))
        Assert.That(MyCompany.Company.DateFormat, Iz.EqualTo("dd/MM/yyyy"))
        Assert.That(MyCompany.Company.ActiveFyID, Iz.EqualTo(1))
        Assert.That(MyCompany.ActiveFY.BookName, Iz.EqualTo("First year"))
        Assert.That(main.ActiveMdiChild.Name, Iz.EqualTo("frmDashboard"))
        main.Hide()
        MyCompany.Database.DisconnectDatabase()
        Directory.Delete(folder, True)
    End Sub
End Class
