Imports System.ComponentModel
''' <summary>
''' Grid with summary rows: a DataGridView (Grid) over a panel of summary rows. Each summary row
''' has a header cell under the grid's row headers and one cell (a gbLabel) per summary column,
''' and cell n sits under the grid's column n, following its width, order, visibility and
''' horizontal scroll. The grid's events are raised again under Grid* names.
''' </summary>
Public Class gbDataGrid

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlSummary.BackColor = _SummaaryBackColor
    End Sub

    Public Event GridDoubleClick(sender As Object, e As MouseEventArgs)
    Public Event GridKeyDown(sender As Object, e As KeyEventArgs)
    Public Event GridMouseDown(sender As Object, e As MouseEventArgs)
    Public Event GridMouseMove(sender As Object, e As MouseEventArgs)
    Public Event GridDragDrop(sender As Object, e As DragEventArgs)
    Public Event GridDragEnter(sender As Object, e As DragEventArgs)
    Public Event GridDragLeave(sender As Object, e As EventArgs)
    Public Event GridGiveFeedback(sender As Object, e As GiveFeedbackEventArgs)
    Public Event CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
    ''' <summary>
    ''' Raised when a summary cell is clicked. Header cells do not raise it.
    ''' </summary>
    Public Event SummaryCellClick(sender As Object, e As SummaryRowEventArgs)

    ''' <summary>
    ''' Summary cells by row, then by column.
    ''' </summary>
    Private SummaryRows As New List(Of List(Of gbLabel))
    Private RowHeaders As New List(Of gbLabel)
    Private SummaryColumnCount As Integer = 0

    <Browsable(False)>
    Public ReadOnly Property Grid As DataGridView
        Get
            Return dgvRecords
        End Get
    End Property

    Public Property DataSource As Object
        Get
            Return dgvRecords.DataSource
        End Get
        Set(value As Object)
            dgvRecords.DataSource = value
        End Set
    End Property

    Public Property GridBackColor As Color
        Get
            Return dgvRecords.BackgroundColor
        End Get
        Set(value As Color)
            dgvRecords.BackgroundColor = value
        End Set
    End Property

    Dim _SummaaryBackColor As Color = Color.WhiteSmoke
    Public Property SummaaryBackColor As Color
        Get
            Return _SummaaryBackColor
        End Get
        Set(value As Color)
            _SummaaryBackColor = value
            pnlSummary.BackColor = value
            ApplySummaryStyle()
        End Set
    End Property

    Dim _SummaryForeColor As Color = Color.Black
    Public Property SummaryForeColor As Color
        Get
            Return _SummaryForeColor
        End Get
        Set(value As Color)
            _SummaryForeColor = value
            ApplySummaryStyle()
        End Set
    End Property

    Dim _SummaryFont As Font
    ''' <summary>
    ''' Nothing means the control's own Font.
    ''' </summary>
    Public Property SummaryFont As Font
        Get
            Return _SummaryFont
        End Get
        Set(value As Font)
            _SummaryFont = value
            ApplySummaryStyle()
            LayoutSummary()
        End Set
    End Property

    ''' <summary>
    ''' Header text given to each summary row when it is added.
    ''' </summary>
    Public Property SumRowHeader As String = "SUM"

    Public Function SummaryCell(ByVal row As Integer, ByVal col As Integer) As gbLabel
        Return SummaryRows(row)(col)
    End Function

    Public Function RowHeader(ByVal row As Integer) As gbLabel
        Return RowHeaders(row)
    End Function

    ''' <summary>
    ''' Adds count summary rows, each with a cell for every summary column added so far.
    ''' </summary>
    Public Sub AddSummaryRows(ByVal count As Integer)
        For n As Integer = 1 To count
            Dim r As Integer = SummaryRows.Count
            Dim header As gbLabel = NewSummaryLabel(r, -1)
            RowHeaders.Add(header)
            header.Text = SumRowHeader
            Dim cells As New List(Of gbLabel)
            SummaryRows.Add(cells)
            For c As Integer = 0 To SummaryColumnCount - 1
                cells.Add(NewSummaryLabel(r, c))
            Next
        Next
        LayoutSummary()
    End Sub

    ''' <summary>
    ''' Adds count cells to every summary row; rows added later get them too.
    ''' </summary>
    Public Sub AddSummaryColumns(ByVal count As Integer)
        For r As Integer = 0 To SummaryRows.Count - 1
            For c As Integer = SummaryColumnCount To SummaryColumnCount + count - 1
                SummaryRows(r).Add(NewSummaryLabel(r, c))
            Next
        Next
        SummaryColumnCount += count
        LayoutSummary()
    End Sub

    ''' <summary>
    ''' Puts value in the cell (kept in its Tag) and shows it. With isCurrency the value is shown
    ''' as an amount in the current culture's currency format, e.g. 1500 as $1,500.00 under
    ''' en-US; without it, as plain text. Nothing and DBNull show an empty cell.
    ''' </summary>
    Public Sub SummaryCellSetValue(ByVal row As Integer, ByVal col As Integer, ByVal value As Object, Optional ByVal isCurrency As Boolean = False)
        Dim cell As gbLabel = SummaryCell(row, col)
        cell.Tag = value
        If IsNothing(value) OrElse IsDBNull(value) Then
            cell.Text = ""
        ElseIf isCurrency Then
            cell.Text = FormatCurrency(CDec(value))
        Else
            cell.Text = Convert.ToString(value)
        End If
    End Sub

    ''' <summary>
    ''' Hides the summary rows, leaving the whole control to the grid.
    ''' </summary>
    Public Sub HidePanel()
        pnlSummary.Visible = False
    End Sub

    Private Function NewSummaryLabel(ByVal row As Integer, ByVal col As Integer) As gbLabel
        Dim lbl As New gbLabel
        lbl.RowIndex = row
        lbl.ColumnIndex = col
        lbl.BorderColor = Color.Silver
        lbl.Padding = New Padding(3, 3, 3, 0)
        StyleLabel(lbl)
        ' Added to the panel before any text is set, because gbLabel draws as soon as its
        ' text changes. A row's header is added before its cells, so it stays above cells
        ' scrolled under it.
        pnlSummary.Controls.Add(lbl)
        If col >= 0 Then AddHandler lbl.MouseClick, AddressOf SummaryCell_MouseClick
        Return lbl
    End Function

    Private Sub StyleLabel(ByVal lbl As gbLabel)
        lbl.BackColor = SummaaryBackColor
        lbl.ForeColor = SummaryForeColor
        lbl.Font = If(SummaryFont, Font)
    End Sub

    Private Sub ApplySummaryStyle()
        For Each lbl As gbLabel In RowHeaders
            StyleLabel(lbl)
        Next
        For Each cells As List(Of gbLabel) In SummaryRows
            For Each lbl As gbLabel In cells
                StyleLabel(lbl)
            Next
        Next
    End Sub

    Private ReadOnly Property SummaryRowHeight As Integer
        Get
            Return Math.Max(dgvRecords.RowTemplate.Height, If(SummaryFont, Font).Height + 6)
        End Get
    End Property

    ''' <summary>
    ''' Places the summary cells. Cell n takes the left edge and width of grid column n as the
    ''' grid shows it: columns are taken in display order, hidden ones are skipped and the
    ''' horizontal scroll is subtracted. Cells past the grid's last column are hidden.
    ''' </summary>
    Private Sub LayoutSummary()
        Dim h As Integer = SummaryRowHeight
        pnlSummary.Height = h * SummaryRows.Count
        Dim headerWidth As Integer = If(dgvRecords.RowHeadersVisible, dgvRecords.RowHeadersWidth, 0)

        ' Left edge of every visible column, in display order.
        Dim left As New Dictionary(Of Integer, Integer)
        Dim x As Integer = headerWidth - dgvRecords.HorizontalScrollingOffset
        For Each col As DataGridViewColumn In dgvRecords.Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(c) c.DisplayIndex)
            If col.Visible Then
                left(col.Index) = x
                x += col.Width
            End If
        Next

        For r As Integer = 0 To SummaryRows.Count - 1
            RowHeaders(r).SetBounds(0, r * h, headerWidth, h)
            RowHeaders(r).Visible = headerWidth > 0
            For c As Integer = 0 To SummaryRows(r).Count - 1
                Dim cell As gbLabel = SummaryRows(r)(c)
                If left.ContainsKey(c) Then
                    cell.DisplayIndex = dgvRecords.Columns(c).DisplayIndex
                    cell.SetBounds(left(c), r * h, dgvRecords.Columns(c).Width, h)
                    cell.Visible = True
                Else
                    cell.Visible = False
                End If
            Next
        Next
    End Sub

    Private Sub SummaryCell_MouseClick(sender As Object, e As MouseEventArgs)
        Dim cell As gbLabel = DirectCast(sender, gbLabel)
        Dim args As New SummaryRowEventArgs
        args.SummaryCell = cell
        args.RowIndex = cell.RowIndex
        args.ColumnIndex = cell.ColumnIndex
        args.MouseEvent = e
        RaiseEvent SummaryCellClick(Me, args)
    End Sub

    ''' <summary>
    ''' Paint is among the triggers because Mono raises no ColumnStateChanged when a column is
    ''' shown or hidden; placing unchanged cells again changes nothing.
    ''' </summary>
    Private Sub dgvRecords_LayoutChanged(sender As Object, e As EventArgs) Handles dgvRecords.ColumnWidthChanged,
            dgvRecords.ColumnDisplayIndexChanged, dgvRecords.ColumnAdded, dgvRecords.ColumnRemoved,
            dgvRecords.ColumnStateChanged, dgvRecords.RowHeadersWidthChanged, dgvRecords.Scroll,
            dgvRecords.Resize, dgvRecords.Paint
        LayoutSummary()
    End Sub

    Private Sub gbDataGrid_FontChanged(sender As Object, e As EventArgs) Handles Me.FontChanged
        ApplySummaryStyle()
        LayoutSummary()
    End Sub

#Region " Grid events "
    Private Sub dgvRecords_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvRecords.MouseDoubleClick
        RaiseEvent GridDoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' The grid holds the focus, so its keys are also raised as this control's KeyDown.
    ''' </summary>
    Private Sub dgvRecords_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvRecords.KeyDown
        RaiseEvent GridKeyDown(sender, e)
        If Not e.Handled Then OnKeyDown(e)
    End Sub

    Private Sub dgvRecords_MouseDown(sender As Object, e As MouseEventArgs) Handles dgvRecords.MouseDown
        RaiseEvent GridMouseDown(sender, e)
    End Sub

    Private Sub dgvRecords_MouseMove(sender As Object, e As MouseEventArgs) Handles dgvRecords.MouseMove
        RaiseEvent GridMouseMove(sender, e)
    End Sub

    Private Sub dgvRecords_DragDrop(sender As Object, e As DragEventArgs) Handles dgvRecords.DragDrop
        RaiseEvent GridDragDrop(sender, e)
    End Sub

    Private Sub dgvRecords_DragEnter(sender As Object, e As DragEventArgs) Handles dgvRecords.DragEnter
        RaiseEvent GridDragEnter(sender, e)
    End Sub

    Private Sub dgvRecords_DragLeave(sender As Object, e As EventArgs) Handles dgvRecords.DragLeave
        RaiseEvent GridDragLeave(sender, e)
    End Sub

    Private Sub dgvRecords_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles dgvRecords.GiveFeedback
        RaiseEvent GridGiveFeedback(sender, e)
    End Sub

    Private Sub dgvRecords_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvRecords.CellFormatting
        RaiseEvent CellFormatting(sender, e)
    End Sub
#End Region
End Class
