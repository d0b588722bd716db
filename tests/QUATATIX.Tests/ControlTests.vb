Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' The rules that the library controls carry for the forms: summary rows of the grid, the record
''' lookup box, the end of a combo's list, and the number and date boxes.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ControlTests
    ''' <summary>
    ''' Form that owns the controls a test adds to it; disposing it in DropHost disposes those
    ''' children too, while boxes never added to it are disposed by the test itself or left to the
    ''' collector.
    ''' </summary>
    Private Host As Form
    ''' <summary>
    ''' Culture of the test thread before MakeHost changed it, so DropHost can put it back for the
    ''' next fixture.
    ''' </summary>
    Private PrvCulture As CultureInfo

    ''' <summary>
    ''' The culture is fixed to en-US because the asserted texts depend on it: the "$" symbol, the
    ''' comma group separator, the month-first short date and the "M/d/yyyy" pattern in the date
    ''' box's error.
    ''' </summary>
    <SetUp>
    Public Sub MakeHost()
        PrvCulture = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Host = New Form
    End Sub

    ''' <summary>
    ''' The host is disposed before the culture is restored, so nothing the host formats while
    ''' closing sees a different culture.
    ''' </summary>
    <TearDown>
    Public Sub DropHost()
        Host.Dispose()
        Thread.CurrentThread.CurrentCulture = PrvCulture
    End Sub

    ''' <summary>
    ''' Gives the protected key and validation calls of a control to the tests.
    ''' </summary>
    Private Shared Sub Press(ByVal c As Control, ByVal key As Keys)
        ' Runs the control's own key handling with no real keyboard or focus; callers that need
        ' SuppressKeyPress afterwards build the KeyEventArgs themselves and call Invoke directly.
        Invoke(c, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Private Shared Sub Leave(ByVal c As Control)
        ' OnValidating is where the boxes parse typed text or pick their first match; the Cancel
        ' flag the control may set is never read here.
        Invoke(c, "OnValidating", New CancelEventArgs())
    End Sub

    Private Shared Sub Invoke(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' GetMethod with Instance and NonPublic finds the protected On… methods declared on base
        ' classes such as Control; if a name is not found it returns Nothing and the call fails
        ' with NullReferenceException, and an exception inside the method arrives wrapped in
        ' TargetInvocationException.
        c.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Four rows chosen for the search tests: "ram" starts rows 1 and 2, is contained in rows 1 to
    ''' 3, and matches no title exactly, while codes R1 and R10 both start with "r1"; pkid is Long,
    ''' so picked values compare as 2L, 4L.
    ''' </summary>
    Private Shared Function Accounts() As DataTable
        Dim t As New DataTable
        t.Columns.Add("pkid", GetType(Long))
        t.Columns.Add("title", GetType(String))
        t.Columns.Add("code", GetType(String))
        t.Rows.Add(1L, "Ram Kumar", "R1")
        t.Rows.Add(2L, "Ramesh", "R10")
        t.Rows.Add(3L, "Kumar Ram", "K1")
        t.Rows.Add(4L, "Sita", "S1")
        Return t
    End Function

#Region " gbDataGrid "

    ''' <summary>
    ''' Two summary rows by three summary columns under the three grid columns; Host.Show is needed
    ''' so the grid gets a handle and lays out the cells' Left and Width.
    ''' </summary>
    Private Function NewSummaryGrid() As gbDataGrid
        Dim g As New gbDataGrid With {.Dock = DockStyle.Fill}
        Host.Controls.Add(g)
        For Each name As String In {"title", "dr", "cr"}
            g.Grid.Columns.Add(name, name)
        Next
        g.AddSummaryRows(2)
        g.AddSummaryColumns(3)
        Host.Show()
        Return g
    End Function

    <Test>
    Public Sub SummaryCellsHoldAndFormatTheirValues()
        Dim g = NewSummaryGrid()
        ' Only the call that passes True produces currency text, "$1,500.00" in en-US, while the
        ' plain call gives "12.5"; Tag keeps the raw decimal and DBNull gives empty text.
        g.SummaryCellSetValue(0, 1, 1500D, True)
        g.SummaryCellSetValue(1, 2, 12.5D)
        g.SummaryCellSetValue(1, 0, DBNull.Value, True)

        Assert.That(g.SummaryCell(0, 1).Text, Iz.EqualTo("$1,500.00"))
        Assert.That(g.SummaryCell(0, 1).Tag, Iz.EqualTo(1500D))
        Assert.That(g.SummaryCell(1, 2).Text, Iz.EqualTo("12.5"))
        Assert.That(g.SummaryCell(1, 0).Text, Iz.Empty)
        Assert.That(g.RowHeader(1).Text, Iz.EqualTo("SUM"))
    End Sub

    <Test>
    Public Sub SummaryCellsLineUpUnderTheirColumns()
        Dim g = NewSummaryGrid()
        ' With row header width h, cell (1,0) starts at h with width 120 and cell (1,1) at h + 120
        ' with width 90, so each cell follows its column's width.
        g.Grid.Columns(0).Width = 120
        g.Grid.Columns(1).Width = 90
        Dim first = g.SummaryCell(1, 0)
        Assert.That(first.Left, Iz.EqualTo(g.RowHeader(1).Width))
        Assert.That(first.Width, Iz.EqualTo(120))
        Assert.That(g.SummaryCell(1, 1).Left, Iz.EqualTo(first.Left + 120))
        Assert.That(g.SummaryCell(1, 1).Width, Iz.EqualTo(90))

        ' A hidden column hides its cells and the next cells move left into its place.
        g.Grid.Columns(1).Visible = False
        ' DoEvents lets the layout queued by the Visible change run before the positions are read.
        Application.DoEvents()
        Assert.That(g.SummaryCell(0, 1).Visible, Iz.False)
        ' Column 2 now starts at h + 120, the place column 1 held.
        Assert.That(g.SummaryCell(0, 2).Left, Iz.EqualTo(first.Left + 120))
    End Sub

    <Test>
    Public Sub SummaryCellClickReportsTheCell()
        Dim g = NewSummaryGrid()
        ' If SummaryCellClick is never raised, got stays Nothing and the first assert fails with
        ' NullReferenceException.
        Dim got As SummaryRowEventArgs = Nothing
        AddHandler g.SummaryCellClick, Sub(s, e) got = e
        ' The click goes to the summary cell control itself at (3, 3); the grid must relay it with
        ' the cell, its row and column indexes and the original mouse arguments.
        Invoke(g.SummaryCell(1, 2), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0))

        Assert.That(got.SummaryCell, Iz.SameAs(g.SummaryCell(1, 2)))
        Assert.That(got.RowIndex, Iz.EqualTo(1))
        Assert.That(got.ColumnIndex, Iz.EqualTo(2))
        Assert.That(got.MouseEvent.Button, Iz.EqualTo(MouseButtons.Left))
    End Sub

#End Region

#Region " gbDgvCombo "

    ''' <summary>
    ''' The pkid column is added with both flags False, which is what makes FilterColumn("pkid")
    ''' refuse it in the filter-column test.
    ''' </summary>
    Private Function NewLookup(ByVal method As gbDgvComboColumn.SearchMethodEmum) As gbDgvCombo
        Dim box As New gbDgvCombo With {.AutoTab = False}
        box.Columns.Add("title", "Name", True, True, 0, method)
        box.Columns.Add("code", "Code", True, True, 1, method)
        box.Columns.Add("pkid", "id", False, False, 2, method)
        box.DisplayMember = "title"
        box.ValueMember = "pkid"
        box.DataSource = Accounts()
        Return box
    End Function

    ''' <summary>
    ''' Reads the title of every row the Records grid holds, which is the set left by the current
    ''' filter text.
    ''' </summary>
    Private Shared Function Listed(ByVal box As gbDgvCombo) As String()
        Return box.Records.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("title").Value)).ToArray()
    End Function

    <Test>
    Public Sub LookupFiltersByEachSearchMethod()
        ' Expected rows for the text "ram" under start-with and under contains matching.
        Dim starts = {"Ram Kumar", "Ramesh"}
        Dim contains = {"Ram Kumar", "Ramesh", "Kumar Ram"}
        ' Every member of the enum is tried, so a member not named in the Select falls into Case
        ' Else and must behave as a start-with search.
        For Each m As gbDgvComboColumn.SearchMethodEmum In [Enum].GetValues(GetType(gbDgvComboColumn.SearchMethodEmum))
            Dim box = NewLookup(m)
            box.Text = "ram"
            Select Case m
                ' The exact methods match none for "ram" but find "RAMESH", so exact matching here
                ' ignores case.
                Case gbDgvComboColumn.SearchMethodEmum.Exact, gbDgvComboColumn.SearchMethodEmum.FindExact
                    Assert.That(Listed(box), Iz.Empty, m.ToString())
                    box.Text = "RAMESH"
                    Assert.That(Listed(box), Iz.EqualTo({"Ramesh"}), m.ToString())
                Case gbDgvComboColumn.SearchMethodEmum.Contains, gbDgvComboColumn.SearchMethodEmum.mContain,
                     gbDgvComboColumn.SearchMethodEmum.LIKEx, gbDgvComboColumn.SearchMethodEmum.match
                    Assert.That(Listed(box), Iz.EqualTo(contains), m.ToString())
                Case Else
                    Assert.That(Listed(box), Iz.EqualTo(starts), m.ToString())
            End Select
            ' The box was never added to Host, so it is disposed here, once per search method.
            box.Dispose()
        Next
        ' The numbers that frmDelRecp passes for the search method.
        Assert.That(CInt(gbDgvComboColumn.SearchMethodEmum.BeginWith), Iz.EqualTo(1))
        ' BeginWith and Exact must keep the values 1 and 2, since they are passed as numbers.
        Assert.That(CInt(gbDgvComboColumn.SearchMethodEmum.Exact), Iz.EqualTo(2))
    End Sub

    <Test>
    Public Sub LookupSearchesTheFilterColumnAndTakesWildcardsLiterally()
        Dim box = NewLookup(gbDgvComboColumn.SearchMethodEmum.StartWith)
        ' Searching the code column, "r1" starts both R1 and R10, while "r*" matches nothing, so
        ' the asterisk is compared as a plain character rather than as a wildcard.
        box.FilterColumn("code")
        box.Text = "r1"
        Assert.That(Listed(box), Iz.EqualTo({"Ram Kumar", "Ramesh"}))
        box.Text = "r*"
        Assert.That(Listed(box), Iz.Empty)
        ' A column left out of the search is not taken.
        box.FilterColumn("pkid")
        ' pkid was added with its flags False, so the request is ignored and the search column
        ' stays "code".
        Assert.That(box.Columns.ActiveSearchColumn.ColumnName, Iz.EqualTo("code"))
    End Sub

    <Test>
    Public Sub LookupPicksARowAndRaisesDataRowSelected()
        Dim box = NewLookup(gbDgvComboColumn.SearchMethodEmum.StartWith)
        ' Each raise of DataRowSelected appends one row, so the list's count tells how many picks
        ' happened.
        Dim picked As New List(Of DataRowView)
        AddHandler box.DataRowSelected, Sub(r) picked.Add(r)

        ' "rame" narrows to one row; Enter picks it, raises DataRowSelected once, and sets
        ' SelectedItem to that same DataRowView, Value to its pkid 2L and Text to its display
        ' member.
        box.Text = "rame"
        Press(box, Keys.Enter)
        Assert.That(picked.Count, Iz.EqualTo(1))
        Assert.That(picked(0)("title"), Iz.EqualTo("Ramesh"))
        Assert.That(box.SelectedItem, Iz.SameAs(picked(0)))
        Assert.That(box.Value, Iz.EqualTo(2L))
        Assert.That(box.Text, Iz.EqualTo("Ramesh"))

        ' Leaving the box picks the first match, as frmDelRecp's Validating expects.
        box.Text = "sit"
        ' Leaving with "sit" picks the first match, so the count reaches 2.
        Leave(box)
        Assert.That(picked.Count, Iz.EqualTo(2))
        Assert.That(box.SelectedItem("title"), Iz.EqualTo("Sita"))

        ' Text that matches nothing gives back the picked row's text.
        box.Text = "zzz"
        ' No row matches, so Enter raises nothing and restores the previous pick's text and value,
        ' 4L.
        Press(box, Keys.Enter)
        Assert.That(picked.Count, Iz.EqualTo(2))
        Assert.That(box.Text, Iz.EqualTo("Sita"))
        Assert.That(box.Value, Iz.EqualTo(4L))
    End Sub

    <Test>
    Public Sub LookupValueSetBeforeTheRowsPicksItsRowSilently()
        ' Value is set while the box has no rows; when DataSource arrives, the pending value 3 (an
        ' Integer against Long pkids) selects row 3 without raising DataRowSelected, and setting
        ' Nothing clears it, again with no event.
        Dim box As New gbDgvCombo With {.DisplayMember = "title", .ValueMember = "pkid"}
        Dim raised As Integer = 0
        AddHandler box.DataRowSelected, Sub(r) raised += 1
        box.Value = 3
        box.DataSource = Accounts()
        Assert.That(box.SelectedItem("title"), Iz.EqualTo("Kumar Ram"))
        Assert.That(box.Text, Iz.EqualTo("Kumar Ram"))
        box.Value = Nothing
        Assert.That(box.SelectedItem, Iz.Null)
        Assert.That(box.Text, Iz.Empty)
        Assert.That(raised, Iz.EqualTo(0))
    End Sub

    ''' <summary>
    ''' AccId is Integer while the lookup's pkid column is Long, so the binding has to convert the
    ''' picked value both ways.
    ''' </summary>
    Public Class Posting
        Public Property AccId As Integer
    End Class

    <Test>
    Public Sub LookupWritesThePickIntoItsBinding()
        ' The order of frmInvoice: the binding first, the rows after it.
        Dim p As New Posting With {.AccId = 3}
        Dim box As New gbDgvCombo With {.AutoTab = False, .DisplayMember = "title", .ValueMember = "pkid"}
        Host.Controls.Add(box)
        ' OnPropertyChanged writes Value back to p as soon as it changes rather than on
        ' validation; the binding exists before columns and rows, so the bound 3 must be kept
        ' until the rows arrive.
        box.DataBindings.Add("Value", New BindingSource With {.DataSource = p}, "AccId", False, DataSourceUpdateMode.OnPropertyChanged)
        box.Columns.Add("title", "Name", True, True, 0, gbDgvComboColumn.SearchMethodEmum.StartWith)
        box.DataSource = Accounts()
        ' Showing the host creates the handle that makes the binding push AccId 3, which then
        ' shows row 3's title.
        Host.Show()
        Assert.That(box.Text, Iz.EqualTo("Kumar Ram"))

        box.Text = "sit"
        Press(box, Keys.Enter)
        ' The picked pkid 4L reaches the Integer AccId as 4 through the binding.
        Assert.That(p.AccId, Iz.EqualTo(4))
    End Sub

    <Test>
    Public Sub LookupRaisesEndOfListOnEnterInTheEmptyBoxWhenRequired()
        Dim box = NewLookup(gbDgvComboColumn.SearchMethodEmum.StartWith)
        Dim ends As Integer = 0
        Dim picks As Integer = 0
        AddHandler box.EndOfList, Sub() ends += 1
        AddHandler box.DataRowSelected, Sub(r) picks += 1

        ' With an empty box and EndOFListRequired still False, Enter raises nothing.
        Press(box, Keys.Enter)
        Assert.That(ends, Iz.EqualTo(0))

        box.EndOFListRequired = True
        ' Once EndOFListRequired is set, Enter on the empty box raises EndOfList; with matching
        ' text Enter picks a row instead, so ends stays 1 and picks becomes 1.
        Press(box, Keys.Enter)
        Assert.That(ends, Iz.EqualTo(1))
        box.Text = "sit"
        Press(box, Keys.Enter)
        Assert.That(ends, Iz.EqualTo(1))
        Assert.That(picks, Iz.EqualTo(1))
    End Sub

#End Region

#Region " gbComboBox "

    <Test>
    Public Sub ComboRaisesEndOfListOnEnterAtTheEndOfListEntry()
        ' The order of frmAddProcess: manager.SetDataSource with isFinish, then the binding.
        Dim cb As New gbComboBox
        Host.Controls.Add(cb)
        Dim ends As Integer = 0
        AddHandler cb.EndOfList, Sub() ends += 1
        cb.Items.AddRange(New Object() {"Finish"})
        cb.DataSource = Accounts()
        cb.DisplayMember = "title"
        cb.ValueMember = "pkid"
        cb.Text = gbComboBox.EndOfListText
        Dim bs As New BindingSource With {.DataSource = New DataTable}
        DirectCast(bs.DataSource, DataTable).Columns.Add("ProcessId", GetType(Long))
        DirectCast(bs.DataSource, DataTable).Rows.Add(0L)
        ' The bound ProcessId is 0, which no pkid in the table (1 to 4) holds; the end-of-list
        ' entry must still answer Enter after the binding pushes that value when the form is
        ' shown.
        cb.DataBindings.Add("SelectedValue", bs, "ProcessId")
        Host.Show()

        Press(cb, Keys.Enter)
        Assert.That(ends, Iz.EqualTo(1))

        ' Choosing a real row means Enter no longer ends the list.
        cb.SelectedIndex = 1
        Press(cb, Keys.Enter)
        Assert.That(ends, Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub ComboEndsItsListWhenEmptyOnlyIfRequired()
        ' A DropDownList with plain items and nothing chosen, so the empty case is tested without
        ' a data source.
        Dim cb As New gbComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        cb.Items.AddRange(New Object() {"Cash", "Bank"})
        Host.Controls.Add(cb)
        Host.Show()
        Dim ends As Integer = 0
        AddHandler cb.EndOfList, Sub() ends += 1

        Press(cb, Keys.Enter)
        Assert.That(ends, Iz.EqualTo(0))
        cb.EndOFListRequired = True
        Press(cb, Keys.Enter)
        Assert.That(ends, Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub ComboTakesItsDefaultValueWhenLeftWithNothingChosen()
        ' A value that the list does not hold (9) chooses nothing.
        For Each pair In {({3L, 2L}), ({9L, -1L})}
            Dim cb As New gbComboBox With {.DisplayMember = "title", .ValueMember = "pkid"}
            Host.Controls.Add(cb)
            cb.DataSource = Accounts()
            cb.DefaultValue = pair(0)
            ' As a binding does when the record holds no listed value.
            cb.SelectedValue = 99L
            ' The precondition for the default: 99 is not listed, so nothing is chosen.
            Assert.That(cb.SelectedIndex, Iz.EqualTo(-1))
            ' Only with nothing chosen does leaving apply DefaultValue through the value member.
            Leave(cb)
            Assert.That(cb.SelectedIndex, Iz.EqualTo(CInt(pair(1))), pair(0).ToString())
        Next
    End Sub

    <Test>
    Public Sub ComboColumnEditsWithTheComboAndKeepsATypedAnswer()
        ' As frmItemSelect: the choices come from the row, and the answer may be outside them.
        Dim t As New DataTable
        t.Columns.Add("defaultopts")
        t.Columns.Add("answervalue")
        t.Rows.Add("S;M;L", "M")
        ' With AutoGenerateColumns False, only the two declared columns exist, so cell 1 is the
        ' custom combo column.
        Dim dg As New DataGridView With {.AutoGenerateColumns = False}
        Host.Controls.Add(dg)
        dg.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = "defaultopts", .Name = "defaultopts"})
        Dim col As New gbDataGridViewCustomComboBoxColumn With {.DataPropertyName = "answervalue", .Name = "answervalue"}
        dg.Columns.Add(col)
        ' Set after the column is added; the editing control must still carry DropDown.
        col.DropDownStyle = ComboBoxStyle.DropDown
        AddHandler dg.EditingControlShowing,
            Sub(s, e)
                ' Both this cast and the later cast to gbDataGridViewCustomComboBoxEditingControl
                ' must succeed on the same editing control.
                Dim cbox = DirectCast(e.Control, gbComboBox)
                cbox.Items.Clear()
                ' The items are rebuilt from the current row each time editing starts, giving
                ' three choices here.
                cbox.Items.AddRange(CStr(dg.CurrentRow.Cells("defaultopts").Value).Split(";"c))
            End Sub
        dg.DataSource = t
        Host.Show()

        dg.CurrentCell = dg.Rows(0).Cells(1)
        ' BeginEdit returns True only if the editing control was actually shown.
        Assert.That(dg.BeginEdit(True), Iz.True)
        Dim editor = DirectCast(dg.EditingControl, gbDataGridViewCustomComboBoxEditingControl)
        Assert.That(editor.Text, Iz.EqualTo("M"))
        Assert.That(editor.Items.Count, Iz.EqualTo(3))
        Assert.That(editor.DropDownStyle, Iz.EqualTo(ComboBoxStyle.DropDown))
        ' "XL" is not among the items, and with DropDown style the typed text must still be
        ' committed to the DataTable on EndEdit.
        editor.Text = "XL"
        Assert.That(dg.EndEdit(), Iz.True)
        Assert.That(t.Rows(0)("answervalue"), Iz.EqualTo("XL"))
    End Sub

#End Region

#Region " gbNumBox and gbDateBox "

    <Test>
    Public Sub NumBoxParsesOnLeavingAndTellsWhoChangedTheValue()
        ' Two decimal places and no currency symbol, so the text is formatted with en-US grouping
        ' only.
        Dim nb As New gbNumBox With {.CurrencySymbol = False, .DecimalPlaces = 2}
        Dim seen As New List(Of ValueChangeEventArguent)
        AddHandler nb.ValueChanging, Sub(e) seen.Add(e)

        ' Leaving parses "1234.5" to 1234.5, formats it as "1,234.50" and marks the change as the
        ' user's.
        nb.Text = "1234.5"
        Leave(nb)
        Assert.That(nb.Value, Iz.EqualTo(1234.5D))
        Assert.That(nb.Text, Iz.EqualTo("1,234.50"))
        Assert.That(seen.Last().ChangeByUser, Iz.True)

        ' Code that sets a new value is told apart from the user, as frmWorkAllocation needs.
        seen.Clear()
        ' A value set from code raises ValueChanging once with ChangeByUser False, and setting the
        ' same value again raises nothing.
        nb.Value = 10D
        Assert.That(seen.Count, Iz.EqualTo(1))
        Assert.That(seen(0).ChangeByUser, Iz.False)
        Assert.That(seen(0).Value, Iz.EqualTo(10D))
        nb.Value = 10D
        Assert.That(seen.Count, Iz.EqualTo(1))

        ' Text that cannot be parsed leaves a value of 0.
        nb.Text = "abc"
        Leave(nb)
        Assert.That(nb.Value, Iz.EqualTo(0D))

        ' With the symbol on, the en-US "$" is put before the two-decimal text.
        nb.CurrencySymbol = True
        nb.Value = 5D
        Assert.That(nb.Text, Iz.EqualTo("$5.00"))
    End Sub

    <Test>
    Public Sub NumBoxRefusesTheMinusKeysUnlessNegativesAreAllowed()
        ' With AllowNegetive left as it is on a new box, both the keypad Subtract key and OemMinus
        ' are suppressed.
        Dim nb As New gbNumBox
        For Each k As Keys In {Keys.Subtract, Keys.OemMinus}
            Dim e As New KeyEventArgs(k)
            Invoke(nb, "OnKeyDown", e)
            Assert.That(e.SuppressKeyPress, Iz.True, k.ToString())
        Next
        nb.AllowNegetive = True
        Dim ok As New KeyEventArgs(Keys.OemMinus)
        Invoke(nb, "OnKeyDown", ok)
        Assert.That(ok.SuppressKeyPress, Iz.False)
    End Sub

    ''' <summary>
    ''' Backspace on a text box whose text is all selected deletes the text, though the selection
    ''' starts at the beginning.
    ''' </summary>
    <Test>
    Public Sub TextBoxBackspaceDeletesTheSelectedText()
        ' SelectAll selects from index 0 over all six characters; the box must let Backspace
        ' through (SuppressKeyPress False) rather than treat a selection starting at 0 as nothing
        ' to delete.
        Dim box As New gbTextBox With {.Text = "Cotton"}
        box.SelectAll()
        Dim e As New KeyEventArgs(Keys.Back)
        Invoke(box, "OnKeyDown", e)
        Assert.That(e.SuppressKeyPress, Iz.False)
    End Sub

    <Test>
    Public Sub DateBoxKeepsTypedDatesWithinItsRange()
        ' A value inside MinDate and MaxDate shows as en-US short date text; a value before
        ' MinDate leaves the text empty.
        Dim db As New gbDateBox With {.MinDate = New Date(2026, 4, 1), .MaxDate = New Date(2027, 3, 31)}
        db.Value = New Date(2026, 5, 2)
        Assert.That(db.Text, Iz.EqualTo("5/2/2026"))
        db.Value = New Date(2025, 5, 2)
        Assert.That(db.Text, Iz.Empty)

        ' Typed text is read on leaving: a date in range is kept, others are cleared and flagged.
        Press(db, Keys.D1)
        db.Text = "1/15/2027"
        Leave(db)
        Assert.That(db.Value, Iz.EqualTo(New Date(2027, 1, 15)))
        ' A date in range leaves no error on the box's ErrorProvider1.
        Assert.That(db.ErrorProvider1.GetError(db), Iz.Empty)

        Press(db, Keys.D1)
        db.Text = "1/15/2028"
        Leave(db)
        Assert.That(db.Value, Iz.Null)
        Assert.That(db.Text, Iz.Empty)
        ' A date after MaxDate is cleared and the error names the en-US short date pattern.
        Assert.That(db.ErrorProvider1.GetError(db), Does.Contain("M/d/yyyy"))

        Press(db, Keys.D1)
        ' Unparseable typed text also leaves the value Nothing.
        db.Text = "not a date"
        Leave(db)
        Assert.That(db.Value, Iz.Null)

        ' A date set from code is not parsed again on leaving.
        db.Value = New Date(2026, 6, 1)
        Leave(db)
        Assert.That(db.Value, Iz.EqualTo(New Date(2026, 6, 1)))
    End Sub

    ''' <summary>
    ''' The date box's calendar stands whole in its drop-down, which gives it its own font.
    ''' </summary>
    <Test>
    Public Sub DateBoxCalendarStandsWholeInItsDropDown()
        ' The mouse-down opens the drop-down; the calendar is read through the non-public DatePick
        ' property, and its bounds must fit within its parent's client area.
        Dim db As New gbDateBox
        Host.Controls.Add(db)
        Host.Show()
        Invoke(db, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Dim cal = CType(GetType(gbDateBox).GetProperty("DatePick", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(db), MonthCalendar)
        Assert.That(cal.Parent.ClientRectangle.Contains(cal.Bounds), Iz.True)
    End Sub

    ''' <summary>
    ''' The date picker's drop-down calendar draws the numbers of its days, on a form with its own
    ''' font as the program's forms have.
    ''' </summary>
    <Test>
    Public Sub PickerCalendarDrawsItsDays()
        ' The host's font is set before the picker is added, so the picker and its calendar take
        ' that font.
        Dim dtp As New gbDateTimePicker
        Host.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!)
        Host.Controls.Add(dtp)
        Host.Show()
        ' F4 is the key that opens a DateTimePicker's drop-down.
        Press(dtp, Keys.F4)
        ' Mono's picker drops down a calendar of its own.
        Dim cal = CType(GetType(DateTimePicker).GetField("month_calendar", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dtp), MonthCalendar)
        Assert.That(cal.Visible, Iz.True)
        ' Every pixel that HitTest puts in the date area and that is darker than brightness 0.3
        ' counts as ink; more than 100 such pixels shows the day numbers were drawn.
        Using bmp As New Drawing.Bitmap(cal.Width, cal.Height)
            cal.DrawToBitmap(bmp, New Drawing.Rectangle(Drawing.Point.Empty, cal.Size))
            Dim inked = 0
            For x = 0 To cal.Width - 1
                For y = 0 To cal.Height - 1
                    If cal.HitTest(x, y).HitArea = MonthCalendar.HitArea.Date AndAlso bmp.GetPixel(x, y).GetBrightness() < 0.3 Then inked += 1
                Next
            Next
            Assert.That(inked, Iz.GreaterThan(100))
        End Using
    End Sub

#End Region

#Region " frmMsgBox "

    ''' <summary>
    ''' A question is answered No by Escape and Yes by Enter.
    ''' </summary>
    <Test>
    Public Sub QuestionAnswersNoToEscapeAndYesToEnter()
        Ui.AnswerMessages()
        ' Escape clicks a form's CancelButton and Enter its AcceptButton, so for YesNo these must
        ' be cmdNo and cmdYes.
        Dim m As New frmMsgBox
        m.ShowMessage("Delete this invoice?", MsgBoxStyle.YesNo, "")
        Assert.That(m.CancelButton, Iz.SameAs(m.cmdNo))
        Assert.That(m.AcceptButton, Iz.SameAs(m.cmdYes))
    End Sub

#End Region
End Class
