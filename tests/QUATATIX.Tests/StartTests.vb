Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' The program's start as modMain and frmMain run it.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartTests

    Private Folder As String
    Private Main As frmMain

    ''' <summary>
    ''' A first run in an empty folder as a user answers it: a new company, its region, its first
    ''' year; then the main window.
    ''' </summary>
    <SetUp>
    Public Sub FirstRun()
        Folder = Ui.NewFolder()
        Ui.AnswerMessages()
        Ui.WhenShown(Of frmRestore)(Sub(f) Ui.Click(f.lblNew))
        Assert.That(OpenCompany(Folder), Iz.True)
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
        Main = QUATATIX.My.MyProject.Forms.frmMain
        Main.Show()
    End Sub

    <TearDown>
    Public Sub LeaveMain()
        CloseProgram()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Closes the windows and the database, as the program's end does.
    ''' </summary>
    Private Sub CloseProgram()
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot Main).ToList()
            f.Dispose()
        Next
        Main.Hide()
        Main.Dispose()
        MyCompany.Database.DisconnectDatabase()
    End Sub

    ''' <summary>
    ''' Starts the program again on the company: it opens, then shows its main window.
    ''' </summary>
    Private Sub Restart()
        CloseProgram()
        Assert.That(OpenCompany(Folder), Iz.True)
        Main = QUATATIX.My.MyProject.Forms.frmMain
        Main.Show()
    End Sub

    <Test>
    Public Sub FirstRunSavesCompanyAndYearAndOpensDashboard()
        Assert.That(MyCompany.User.id, Iz.EqualTo(1))
        Assert.That(MyCompany.Company.Title, Iz.EqualTo("Stitch Well"))
        Assert.That(MyCompany.Company.DateFormat, Iz.EqualTo("dd/MM/yyyy"))
        Assert.That(MyCompany.Company.ActiveFyID, Iz.EqualTo(1))
        Assert.That(MyCompany.ActiveFY.BookName, Iz.EqualTo("First year"))
        Assert.That(Main.ActiveMdiChild.Name, Iz.EqualTo("frmDashboard"))
    End Sub

    ''' <summary>
    ''' With "Use the computer's date as the current date" on, as a new company has it, the program
    ''' opens on the computer's date when the active year holds it; with it off, on the stored date.
    ''' </summary>
    <Test>
    Public Sub StartTakesTheComputersDateWhenSet()
        Dim fy = MyCompany.ActiveFY
        fy.FyStartDate = Today.AddDays(-1)
        MyCompany.Database.FyUpdateByID(fy)
        MyCompany.Database.CurrentDateUpdate(fy.FyStartDate)
        Restart()
        Assert.That(Main.lblCurrentDate.Text, Iz.EqualTo("Current Date : " & Today.ToString("dd/MM/yyyy, dddd")))
        Ui.WhenShown(Of frmConfig)(
            Sub(c)
                c.chkRealTimeDate.Checked = False
                Ui.Click(c.cmdSave)
            End Sub)
        Call New frmConfig().ShowDialog()
        MyCompany.Database.CurrentDateUpdate(fy.FyStartDate)
        Restart()
        Assert.That(MyCompany.Company.CurrentDate, Iz.EqualTo(fy.FyStartDate))
    End Sub

    <Test>
    Public Sub BookmarkIsKeptOpensItsFormAndIsDeleted()
        Dim dash = DirectCast(Application.OpenForms("frmDashboard"), frmDashboard)
        Dim list = dash.Shortcuts1.lvShortCuts
        list.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = "master_customers").Selected = True
        Ui.Raise(list, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        ' A mouse click in the middle of the link.
        Dim lnk = dash.AddBookmark1.lnkAdd
        Ui.ClickAt(lnk, lnk.Width \ 2, lnk.Height \ 2)

        Dim reloaded As New BookmarkBL With {.FilePath = MyBookmarks.FilePath}
        reloaded.Load()
        Assert.That(reloaded.Select(Function(b) b.Title), Iz.EqualTo({"Customers"}))
        ' Shortcut keys are saved and read back.
        reloaded(0).ShortcutKeys = Keys.Control Or Keys.U
        reloaded.Save()
        Dim again As New BookmarkBL With {.FilePath = MyBookmarks.FilePath}
        again.Load()
        Assert.That(again(0).ShortcutKeys, Iz.EqualTo(Keys.Control Or Keys.U))

        dash.Bookmarks1.lstBookmarks.SelectedIndex = 0
        Ui.Raise(dash.Bookmarks1.lstBookmarks, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.That(Application.OpenForms.OfType(Of frmViewCustomer).Count, Iz.EqualTo(1))

        Ui.SayYes = True
        Application.DoEvents()
        Ui.Raise(dash.Bookmarks1.DeleteBookmarkToolStripMenuItem, "OnClick", EventArgs.Empty)
        reloaded = New BookmarkBL With {.FilePath = MyBookmarks.FilePath}
        reloaded.Load()
        Assert.That(reloaded.Count, Iz.EqualTo(0))
    End Sub

    ''' <summary>
    ''' A saved record's message blinks in the status strip; the strip keeps its height, so the
    ''' windows above it stay in place.
    ''' </summary>
    <Test>
    Public Sub BlinkingMessageKeepsTheStripsHeight()
        SetGlobalMessage("Customer account '{0}' created.", "Asha")
        Dim heights As New List(Of Integer)
        For tick = 1 To 2
            Ui.Raise(Main.tmrMessage, "OnTick", EventArgs.Empty)
            Main.PerformLayout()
            heights.Add(Main.StatusStrip1.Height)
        Next
        Assert.That(heights(1), Iz.EqualTo(heights(0)))
    End Sub
End Class
