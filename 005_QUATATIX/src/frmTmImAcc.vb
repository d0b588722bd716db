Imports System.Globalization
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Imports a customer list from a CSV file into customer accounts. Each row becomes an account
''' made the way frmCustomer.Add makes one; a row that fails keeps its message in the Result
''' column and the other rows are saved.
''' </summary>
Public Class frmTmImAcc

    ''' <summary>
    ''' The columns a file may have. Its first row names the columns it uses, in any order and any
    ''' case; only title is required.
    ''' </summary>
    Private ReadOnly Fields() As String = {"title", "mobile", "email", "address", "contact", "company", "gender", "dob", "remark", "openingbalance", "balancetype"}
    Private Const ResultColumn As String = "Result"
    Private FileRows As DataTable
    ''' <summary>
    ''' Rows already saved, so a second Import does not add them again.
    ''' </summary>
    Private Imported As New HashSet(Of DataRow)
    ''' <summary>
    ''' Rows the file itself gets wrong; they keep their message and are never imported.
    ''' </summary>
    Private BadRows As New HashSet(Of DataRow)

    Private Sub frmTmImAcc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblFormat.Text = "The file is a CSV file (comma separated, UTF-8). Its first row names the columns: " &
            String.Join(", ", Fields) & "." & vbNewLine &
            "Only title is required, and the columns may come in any order. gender is Male or Female, dob a date, " &
            "openingbalance an amount and balancetype Dr or Cr (Dr when empty)."
    End Sub

    Private Sub cmdSelectFile_Click(sender As Object, e As EventArgs) Handles cmdSelectFile.Click
        If ofdFile.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Imported.Clear()
        BadRows.Clear()
        FileRows = Nothing
        dgRows.DataSource = Nothing
        txtFile.Text = ""
        lblSummary.Text = ""
        Try
            FileRows = ReadFile(ofdFile.FileName)
        Catch ex As MalformedLineException
            manager.MsgBox(String.Format("Line {0} of the file cannot be read: {1}", ex.LineNumber, ex.Message), MsgBoxStyle.Critical, "")
            Exit Sub
        Catch ex As Exception
            manager.MsgBox(ex.Message, MsgBoxStyle.Critical, "")
            Exit Sub
        End Try
        txtFile.Text = ofdFile.FileName
        dgRows.DataSource = FileRows
        lblSummary.Text = String.Format("{0} row(s) read.", FileRows.Rows.Count)
    End Sub

    ''' <summary>
    ''' Reads the whole file into a table with one text column per field and the Result column.
    ''' Blank lines are skipped; a row with fewer values leaves the rest empty.
    ''' </summary>
    Private Function ReadFile(ByVal path As String) As DataTable
        Dim t As New DataTable
        For Each f As String In Fields
            t.Columns.Add(f, GetType(String))
        Next
        t.Columns.Add(ResultColumn, GetType(String))

        Using p As New TextFieldParser(path, System.Text.Encoding.UTF8)
            p.TextFieldType = FieldType.Delimited
            p.SetDelimiters(",")
            p.HasFieldsEnclosedInQuotes = True
            p.TrimWhiteSpace = True
            If p.EndOfData Then Throw New IO.InvalidDataException("The file is empty.")

            ' Column i of the file goes to table column map(i); a column with no name (-1), such as
            ' the one a trailing comma makes, is left out.
            Dim head() As String = p.ReadFields()
            Dim map(head.Length - 1) As Integer
            For i As Integer = 0 To head.Length - 1
                Dim name As String = head(i).Trim
                If name = "" Then map(i) = -1 : Continue For
                map(i) = Array.FindIndex(Fields, Function(f) String.Equals(f, name, StringComparison.OrdinalIgnoreCase))
                If map(i) < 0 Then Throw New IO.InvalidDataException(String.Format("Unknown column '{0}'. The columns are: {1}.", name, String.Join(", ", Fields)))
                If Array.IndexOf(map, map(i)) < i Then Throw New IO.InvalidDataException(String.Format("Column '{0}' is named twice.", name))
            Next
            If Array.IndexOf(map, 0) < 0 Then Throw New IO.InvalidDataException("The file has no title column.")

            While Not p.EndOfData
                Dim v() As String = p.ReadFields()
                If IsNothing(v) Then Continue While
                Dim r As DataRow = t.NewRow
                For i As Integer = 0 To Math.Min(v.Length, head.Length) - 1
                    If map(i) >= 0 Then r(map(i)) = v(i)
                Next
                t.Rows.Add(r)
                ' Extra values usually mean an unquoted comma inside a value, which shifts the rest.
                If v.Length > head.Length Then
                    r(ResultColumn) = "This row has more values than the file has columns; quote any value that holds a comma."
                    BadRows.Add(r)
                End If
            End While
        End Using
        Return t
    End Function

    Private Function Value(ByVal r As DataRow, ByVal column As String) As String
        If IsDBNull(r(column)) Then Return ""
        Return CStr(r(column)).Trim
    End Function

    ''' <summary>
    ''' A new customer account with frmCustomer.Add's defaults and the row's values. A value that
    ''' cannot be read throws, with the column in its message.
    ''' </summary>
    Private Function NewCustomer(ByVal r As DataRow) As account
        Dim cust As New account
        cust.acctype = 16
        cust.StatusTag = 1
        cust.OpBalPost.FyID = MyCompany.FirstFY.id
        ' The opening balance voucher is dated the day before the first financial year starts, so
        ' it comes before every voucher of that year.
        cust.OpBalPost.VcDate = DateAdd(DateInterval.Day, -1, MyCompany.FirstFY.FyStartDate)
        cust.OpBalPost.VcType = VoucherEnum.OpeningBalance
        cust.code = MyCompany.MasterSetup.GetUid(MasterUIDEnum.Customer, MyCompany.Database)
        cust.GroupNature = AccTypes.GroupNatureEnum.Assets

        cust.title = Value(r, "title")
        cust.mobile = Value(r, "mobile")
        cust.email = Value(r, "email")
        cust.address = Value(r, "address")
        cust.contact = Value(r, "contact")
        cust.Company = Value(r, "company")
        cust.remark = Value(r, "remark")

        Dim s As String = Value(r, "gender")
        Select Case s.ToLower
            Case ""
            Case "male", "m" : cust.gender = GenderEnum.Male
            Case "female", "f" : cust.gender = GenderEnum.Female
            Case Else : Throw New gbException(String.Format("gender '{0}' is not Male or Female.", s), "gender")
        End Select

        s = Value(r, "dob")
        If s <> "" Then
            Dim d As Date
            If Not Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Throw New gbException(String.Format("dob '{0}' is not a date.", s), "dob")
            cust.dob = d
        End If

        Dim amtType As AmountEnum = AmountEnum.Dr
        s = Value(r, "balancetype")
        Select Case s.ToLower
            Case "", "dr" : amtType = AmountEnum.Dr
            Case "cr" : amtType = AmountEnum.Cr
            Case Else : Throw New gbException(String.Format("balancetype '{0}' is not Dr or Cr.", s), "balancetype")
        End Select
        s = Value(r, "openingbalance")
        If s <> "" Then
            Dim amt As Decimal
            If Not Decimal.TryParse(s, NumberStyles.Number, CultureInfo.CurrentCulture, amt) OrElse amt < 0 Then
                Throw New gbException(String.Format("openingbalance '{0}' is not an amount of zero or more.", s), "openingbalance")
            End If
            ' AmtType before TmpAmt: TmpAmt is put on the side AmtType names.
            cust.OpBalPost.AmtType = amtType
            cust.OpBalPost.TmpAmt = amt
        End If
        Return cust
    End Function

    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        If IsNothing(FileRows) OrElse FileRows.Rows.Count = Imported.Count + BadRows.Count Then Beep() : Exit Sub
        Dim done As Integer = 0
        Dim failed As Integer = 0

        Cursor = Cursors.WaitCursor
        failed = BadRows.Count
        For Each r As DataRow In FileRows.Rows
            If Imported.Contains(r) Or BadRows.Contains(r) Then Continue For
            Try
                Dim cust As account = NewCustomer(r)
                cust.Validate()
                cust.SendToDB(MyCompany.Database)
                ' As frmCustomer does after saving a new customer: the code counter moves on only
                ' once the row is saved, and the log records it.
                MyCompany.MasterSetup.Item(MasterUIDEnum.Customer).UpdatePrvKey(MyCompany.Database)
                MyCompany.log.AddEvent(Me.Name, MyCompany.User.id, gbLogItem.ActionENum.Create, "Customer:" & cust.title, cust.PkId)
                Imported.Add(r)
                r(ResultColumn) = "Imported as " & cust.code
                done += 1
            Catch ex As Exception
                r(ResultColumn) = ex.Message
                failed += 1
            End Try
        Next
        Cursor = Cursors.Default

        lblSummary.Text = String.Format("{0} imported, {1} failed.", done, failed)
        If done > 0 Then SetGlobalMessage("{0} customer account(s) imported.", done)
        If failed > 0 Then
            manager.MsgBox(String.Format("{0} customer(s) imported, {1} row(s) failed. The Result column shows why each failed; correct the file and import again to add them.", done, failed), MsgBoxStyle.OkOnly, "")
        Else
            manager.MsgBox(String.Format("{0} customer(s) imported.", done), MsgBoxStyle.OkOnly, "")
        End If
    End Sub

    Private Sub dgRows_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgRows.CellFormatting
        If e.RowIndex < 0 OrElse dgRows.Columns(e.ColumnIndex).DataPropertyName <> ResultColumn Then Exit Sub
        Dim r = TryCast(dgRows.Rows(e.RowIndex).DataBoundItem, DataRowView)
        If IsNothing(r) OrElse IsDBNull(r(ResultColumn)) Then Exit Sub
        e.CellStyle.ForeColor = IIf(Imported.Contains(r.Row), Color.DarkGreen, Color.Red)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub frmTmImAcc_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
End Class
