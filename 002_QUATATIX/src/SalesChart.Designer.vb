<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesChart
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.txtReportType = New System.Windows.Forms.ComboBox()
        Me.chartStat = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.chartStat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtReportType
        '
        Me.txtReportType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtReportType.FormattingEnabled = True
        Me.txtReportType.Items.AddRange(New Object() {"Month Sales Chart", "Yearly Sales Chart"})
        Me.txtReportType.Location = New System.Drawing.Point(3, 3)
        Me.txtReportType.Name = "txtReportType"
        Me.txtReportType.Size = New System.Drawing.Size(124, 21)
        Me.txtReportType.TabIndex = 1
        '
        'chartStat
        '
        Me.chartStat.AntiAliasing = System.Windows.Forms.DataVisualization.Charting.AntiAliasingStyles.None
        ChartArea1.Name = "ChartArea1"
        Me.chartStat.ChartAreas.Add(ChartArea1)
        Me.chartStat.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.chartStat.Legends.Add(Legend1)
        Me.chartStat.Location = New System.Drawing.Point(3, 32)
        Me.chartStat.Name = "chartStat"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series1.Legend = "Legend1"
        Series1.LegendText = "#VALX :#VAL{C}"
        Series1.Name = "Series1"
        Me.chartStat.Series.Add(Series1)
        Me.chartStat.Size = New System.Drawing.Size(335, 203)
        Me.chartStat.TabIndex = 2
        Me.chartStat.Text = "Sales Summary"
        Title1.BackColor = System.Drawing.Color.SteelBlue
        Title1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.DiagonalRight
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.ForeColor = System.Drawing.Color.White
        Title1.Name = "Title1"
        Title1.Text = "Sales Summary"
        Title1.TextStyle = System.Windows.Forms.DataVisualization.Charting.TextStyle.Shadow
        Me.chartStat.Titles.Add(Title1)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.chartStat, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtReportType, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.27273!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.72727!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(341, 238)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'SalesChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SalesChart"
        Me.Size = New System.Drawing.Size(341, 238)
        CType(Me.chartStat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtReportType As System.Windows.Forms.ComboBox
    Friend WithEvents chartStat As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
