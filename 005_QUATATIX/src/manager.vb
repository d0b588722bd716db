' Shared helpers for the Windows Forms front end: messages go through a custom dialog and the main
' form's tray icon, and there is date and currency formatting, menu check handling, combo box
' binding, invoice number padding, image loading and saving, and a reflection-based
' list-to-DataTable conversion. Several helpers read company settings through MyCompany, so that
' object must be loaded before AutoInvoiceNumber, CurrentDateLabel or SetCurrencySymbol are
' called. The module keeps no state of its own apart from its constants.
Imports System.Text.RegularExpressions
Imports gbDatabase
Imports QUATATIX.bradeRix.Common
Imports System.IO
Imports System.Reflection
Imports System.Threading

Module manager

    Public Const NewCmpMessage As String = "Please create new company"
    Public Const NewFyMessage As String = "Please create new Financial Year"
    Public Declare Function LockWindowUpdate Lib "user32.dll" (ByVal hWndLock As IntPtr) As Boolean
    ''' <summary>
    ''' Balloon display time in milliseconds passed to ShowBalloonTip.
    ''' </summary>
    Private Const MsgTimeOut As Integer = 20000
#Region "Functions"
    ''' <summary>
    ''' Hides the Visual Basic MsgBox inside this project, so calls reach frmMsgBox.ShowMessage and
    ''' get a DialogResult back instead of a MsgBoxResult.
    ''' </summary>
    Public Function MsgBox(ByVal Propmt As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = "") As DialogResult

        Return frmMsgBox.ShowMessage(Propmt, Buttons, Title)

    End Function

    Public Function CleanInput(ByVal strIn As String) As String

        Try
            ' Removes each character that is not an ASCII letter, digit or space; for example "A-1
            ' b!" becomes "A1 b".
            CleanInput = Regex.Replace(strIn, "[^0-9a-zA-Z ]+?", "")
        Catch ex As RegexMatchTimeoutException
            Return String.Empty
        End Try
    End Function

    Public Sub ShowMessage(ByVal msg As String, ByVal ico As ToolTipIcon)

        ' Needs frmMain to exist with its SysNotify tray icon; the product name is used as the
        ' balloon title.
        frmMain.SysNotify.ShowBalloonTip(MsgTimeOut, Application.ProductName, msg, ico)

    End Sub
    Public Function SqliteDateFormat(ByVal date1 As Date) As String
        If Not IsNothing(date1) Then
            ' Fixed year-month-day pattern with zero padding, the same on every culture, so the
            ' stored text sorts in date order.
            Return date1.ToString("yyyy-MM-dd")
        Else
            Return ""
        End If
    End Function
    Public Function SystemDateFormat(ByVal date1 As Date) As String
        If Not IsNothing(date1) Then
            ' "d" is the current culture's short date pattern, so the output changes with the
            ' machine's locale.
            Return date1.ToString("d")
        Else
            Return ""
        End If
    End Function
    Public Sub DoubleBuffered(ByVal dgv As DataGridView, ByVal setting As Boolean)
        ' DoubleBuffered is a protected member of Control, so it is reached by reflection with the
        ' NonPublic and Instance flags; turning it on cuts flicker when the grid repaints.
        Dim dgvType As Type = dgv.[GetType]()
        Dim pi As Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", _
        Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        pi.SetValue(dgv, setting, Nothing)
    End Sub
    Public Function ReportTitle(ByVal RPT As gbReport, Optional ByVal AddReportTitle As Boolean = False) As String
        Dim str As String
        If AddReportTitle Then
            ' Placeholder {0} is the report title; the other template leaves out {0} and shows
            ' only the short-date range.
            str = <c>{0} ( From :{1} to {2} )</c>
        Else
            str = <c> From :{1} to {2} </c>
        End If
        Return String.Format(str, RPT.ReportTitle, RPT.StartDate.ToShortDateString, RPT.EndDate.ToShortDateString)
    End Function
    Public Sub UncheckOtherMenuItems(ByVal Menu As ToolStripDropDownButton, ByVal ToolItem As ToolStripMenuItem)
        Dim ts As ToolStripMenuItem
        ' Checks the chosen item and clears the rest, so the menu acts like a group of radio
        ' buttons; every drop-down entry must be a ToolStripMenuItem, or the loop variable cast
        ' fails.
        ToolItem.Checked = True
        For Each ts In Menu.DropDownItems
            If ts IsNot ToolItem Then
                ts.Checked = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same radio-style checking for a context menu's top-level items.
    ''' </summary>
    Public Sub UncheckOtherMenuItems(ByVal Menu As ContextMenuStrip, ByVal ToolItem As ToolStripMenuItem)
        Dim ts As ToolStripMenuItem
        ToolItem.Checked = True
        For Each ts In Menu.Items
            If ts IsNot ToolItem Then
                ts.Checked = False
            End If
        Next
    End Sub
    Public Sub SetDataSource(ByRef cmb As gbComboBox, ByVal DS As Object, ByVal ValueMember As String, ByVal DisplayMember As String, Optional ByVal isFinish As Boolean = False)
        cmb.DataSource = DS
        cmb.DisplayMember = DisplayMember
        cmb.ValueMember = ValueMember
        ' Once binding is done, the box shows the "-End Of List" marker text when isFinish is set.
        If isFinish Then cmb.Text = "-End Of List"
    End Sub
    Public Function AutoInvoiceNumber(ByVal Inv As String) As String
        Dim ms As New MasterSetup
        ms = MyCompany.MasterSetup.Item(MasterUIDEnum.Invoice)

        ' The input is padded only when it is shorter than prefix plus field width plus suffix;
        ' with width 5 and input "42" it becomes Prefix, PlaceHolderZeros(3), "42", Sufix. Longer
        ' input comes back unchanged.
        If Inv.Length < (ms.Prefix.Length + ms.FiledWidth + ms.Sufix.Length) Then

            Return ms.Prefix & Uitility.PlaceHolderZeros(ms.FiledWidth - Inv.Length) & Inv & ms.Sufix

        Else
            Return Inv
        End If

    End Function

#End Region
    Public Function GetImageFromPath(ByVal path As String) As Image
        Try

            If System.IO.File.Exists(path) Then

                ' The loaded image is copied into a new Bitmap before the stream closes, because
                ' an image from FromStream depends on its open stream; the copy releases the file.
                ' A missing file or any load error returns Nothing.
                Using stream As System.IO.Stream = System.IO.File.OpenRead(path)
                    Using img As Image = Image.FromStream(stream)
                        Return New Bitmap(img)
                    End Using
                End Using
            End If
            Return Nothing

        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Writes an image as a JPEG file through a stream: Image.Save with a path goes to native code,
    ''' where a backslash path is not mapped outside Windows.
    ''' </summary>
    Public Sub SaveImageToPath(ByVal img As Image, ByVal path As String)
        Using stream As System.IO.Stream = System.IO.File.Create(path)
            img.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
    End Sub
    Public Function CurrentDateLabel() As String
        ' Weekday with Monday as first day and WeekdayName with the same setting map to each
        ' other, so the short date is followed by the matching day name.
        Return FormatDateTime(MyCompany.Company.CurrentDate, DateFormat.ShortDate) & ", " & WeekdayName(Weekday(MyCompany.Company.CurrentDate, FirstDayOfWeek.Monday), False, FirstDayOfWeek.Monday)
    End Function

    Private Function ThumbnailCallback() As Boolean
        ' Abort callback that GetThumbnailImage requires; returning False never asks for an abort.
        Return False
    End Function

    Public Function GetThumbnail(ByVal img As Image, s As Size)

        Dim myCallback As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
        Dim myThumbnail As Object = img.GetThumbnailImage(s.Width, s.Height, myCallback, IntPtr.Zero)
        Return myThumbnail
    End Function

    Public Sub SetCurrencySymbol(ByVal labels() As Label)
        For Each l As Label In labels
            ' Appends to the existing text, so a second call on the same label adds the symbol
            ' again.
            l.Text &= " (" & MyCompany.Company.currencySymbol & ")"
        Next

    End Sub
    Public Function GetBalanceWithCur(ByVal amt As Decimal) As String
        ' Positive amounts read as credit and negative ones as debit, shown without the sign: -150
        ' gives FormatCurrency(150) & "  Dr.", and zero has no suffix.
        If amt > 0 Then
            Return FormatCurrency(amt) & "  Cr."
        ElseIf amt < 0 Then
            Return FormatCurrency(-amt) & "  Dr."
        ElseIf amt = 0 Then
            Return FormatCurrency(amt)
        Else
            Return ""
        End If


    End Function
    Public Function GetCurrentAge(ByVal dob As Date) As Integer
        ' Takes the year difference, then subtracts one if going back that many years from today
        ' lands before dob, meaning this year's birthday has not arrived yet.
        Dim age As Integer = Date.Today.Year - dob.Year
        If dob > Date.Today.AddYears(-age) Then
            age -= 1
        End If
        Return age
    End Function
    Public Function GetBalancePositiveAmount(ByVal amt As Double) As Double

        If amt < 0 Then Return -amt Else Return amt

    End Function
    Public Sub SetDateFormat(ByRef OBJ() As gbDateTimePicker)
        For Each dt As gbDateTimePicker In OBJ
            With dt
                .Format = DateTimePickerFormat.Custom
                .CustomFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End With
        Next
    End Sub
    Public Sub SetDateFormat(ByRef OBJ() As DateTimePicker)
        For Each dt As DateTimePicker In OBJ
            With dt
                .Format = DateTimePickerFormat.Custom
                .CustomFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End With
        Next
    End Sub
    Public Sub PanelInfo_AddControl(ByVal O As Object)

    End Sub
    Public Sub PanelInfo_RemoveControl(ByVal O As Object)

    End Sub
    Public Function FindInGbDef(ByVal ItemValue As String, ByVal Def As String) As String
        Dim ds As New gbComboItems(Def, False)
        ' Loads the items for definition Def and returns the name of the first item whose value
        ' matches, or Nothing if no item matches.
        Return ds.Where(Function(x) x.ItemValue = ItemValue).Select(Function(x) x.ItemName).FirstOrDefault()

    End Function
    Function ConvertToDataTable(Of t)(ByVal list As IList(Of t)) As DataTable
        Dim table As New DataTable()

        ' If there is no data, return empty table
        If Not list.Any() Then Return table

        Dim firstT As t = list.First()
        ' Columns come from the runtime type of the first element, and each later item is read by
        ' those property names, so every element must have them.
        Dim properties As PropertyInfo() = firstT.GetType().GetProperties()

        'Check the datatype for each field
        For Each field As PropertyInfo In properties
            table.Columns.Add(field.Name, field.PropertyType)
        Next
        For Each item As t In list
            Dim row As DataRow = table.NewRow()

            For Each field In properties
                Dim Propertyfield = item.[GetType]().GetProperty(field.Name)
                row(field.Name) = Propertyfield.GetValue(item, Nothing)
            Next

            table.Rows.Add(row)
        Next

        Return table
    End Function


End Module
