''' <summary>
''' A chart control that shows caller-supplied sales data and switches between monthly and yearly
''' views from a dropdown. Assigning Datasource rebinds the first series with the current
''' XValueMember and YValueMembers, so those names should be set first, or RefreshChart called again
''' afterwards. Changing ReportType retitles the chart and raises ReportType_Changed. On load,
''' ReportType is pushed into the dropdown, and each dropdown change writes it back, which keeps the
''' two in step.
''' </summary>
Public Class SalesChart
    Public Enum ReportEnum
        MonthlyStats = 0
        YearlyStats = 1
    End Enum

    Public Event ReportType_Changed()
    Public Property Datasource As Object
        Get
            Return _Datasource
        End Get
        Set(value As Object)
            _Datasource = value
            RefreshChart()
        End Set
    End Property

    Private _Datasource As Object

    Public Property ReportType As ReportEnum
        Get
            Return _ReportType
        End Get
        Set(value As ReportEnum)
            _ReportType = value
            ConfigChart()
            RaiseEvent ReportType_Changed()
        End Set
    End Property

    Private Sub ConfigChart()
        Select Case ReportType
            Case ReportEnum.MonthlyStats
                chartStat.Titles(0).Text = "Monthly Sales Chart"
                chartStat.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Bar
            Case ReportEnum.YearlyStats
                chartStat.Titles(0).Text = "Yearly Sales Chart"
                chartStat.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Bar
        End Select
    End Sub
    Private _ReportType As ReportEnum = ReportEnum.MonthlyStats
    Public Property XValueMember As String
    Public Property YValueMembers As String

    Public Sub RefreshChart()
        chartStat.DataSource = Datasource
        chartStat.Series(0)("PieLabelStyle") = "Disabled"
        chartStat.Series(0).XValueMember = XValueMember
        chartStat.Series(0).YValueMembers = YValueMembers

    End Sub

    Private Sub MonthlySalesPieChart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtReportType.SelectedIndex = ReportType
    End Sub


    Private Sub txtReportType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtReportType.SelectedIndexChanged
        ReportType = CType(txtReportType.SelectedIndex, ReportEnum)
    End Sub
End Class
