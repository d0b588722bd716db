// Stand-in for the Chart control of System.Windows.Forms.DataVisualization.Charting (the runtime's
// own one fails when a chart area is added). It draws titles, one legend, and bar or pie series
// read from DataSource (a DataTable, DataView, BindingSource or list) through each series'
// XValueMember and the first of its YValueMembers. Bars run horizontally, the first record at
// the top. Legend text understands the keywords #VALX, #VALY, #VAL, #PERCENT, #TOTAL, #INDEX and
// #SERIESNAME, each optionally followed by a .NET format in braces ("#VAL{C}"). The custom
// property "PieLabelStyle" = "Disabled" hides the labels on pie slices.

using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;

namespace System.Windows.Forms.DataVisualization.Charting
{
    /// <summary>
    /// Only these two chart types exist here, against the many of the real enum, and Bar, being the
    /// first member, is the type of a new series, where the real control defaults to Column.
    /// </summary>
    public enum SeriesChartType
    {
        Bar,
        Pie
    }

    /// <summary>
    /// The real enum also has Center, HorizontalCenter and VerticalCenter.
    /// </summary>
    public enum GradientStyle
    {
        None,
        LeftRight,
        TopBottom,
        DiagonalLeft,
        DiagonalRight
    }

    /// <summary>
    /// The real enum also has Emboss, Embed and Frame.
    /// </summary>
    public enum TextStyle
    {
        Default,
        Shadow
    }

    [Flags]
    public enum AntiAliasingStyles
    {
        None = 0,
        Text = 1,
        Graphics = 2,
        All = Text | Graphics
    }

    public abstract class ChartNamedElement
    {
        private string name;

        public string Name
        {
            get { return name; }
            set
            {
                name = value;
                Invalidate();
            }
        }

        internal Chart Chart { get; set; }

        protected void Invalidate()
        {
            if (Chart != null) Chart.Invalidate();
        }
    }

    public class ChartArea : ChartNamedElement
    {
    }

    public class Legend : ChartNamedElement
    {
    }

    public class Title : ChartNamedElement
    {
        private string text = "";
        private Font font = new Font(FontFamily.GenericSansSerif, 8f);
        private Color foreColor = Color.Black;
        private Color backColor = Color.Empty;
        private GradientStyle backGradientStyle;
        private TextStyle textStyle;

        public string Text
        {
            get { return text; }
            set { text = value ?? ""; Invalidate(); }
        }

        public Font Font
        {
            get { return font; }
            set { font = value; Invalidate(); }
        }

        public Color ForeColor
        {
            get { return foreColor; }
            set { foreColor = value; Invalidate(); }
        }

        public Color BackColor
        {
            get { return backColor; }
            set { backColor = value; Invalidate(); }
        }

        public GradientStyle BackGradientStyle
        {
            get { return backGradientStyle; }
            set { backGradientStyle = value; Invalidate(); }
        }

        public TextStyle TextStyle
        {
            get { return textStyle; }
            set { textStyle = value; Invalidate(); }
        }
    }

    public class Series : ChartNamedElement
    {
        private readonly Dictionary<string, string> customProperties = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        private SeriesChartType chartType;
        private string chartArea = "";
        private string legend = "";
        private string legendText = "";
        private string xValueMember = "";
        private string yValueMembers = "";

        /// <summary>A custom property such as "PieLabelStyle"; Nothing when not set.</summary>
        public string this[string name]
        {
            get
            {
                string value;
                return customProperties.TryGetValue(name, out value) ? value : null;
            }
            set
            {
                customProperties[name] = value;
                Invalidate();
            }
        }

        public SeriesChartType ChartType
        {
            get { return chartType; }
            set { chartType = value; Invalidate(); }
        }

        public string ChartArea
        {
            get { return chartArea; }
            set { chartArea = value ?? ""; Invalidate(); }
        }

        public string Legend
        {
            get { return legend; }
            set { legend = value ?? ""; Invalidate(); }
        }

        public string LegendText
        {
            get { return legendText; }
            set { legendText = value ?? ""; Invalidate(); }
        }

        public string XValueMember
        {
            get { return xValueMember; }
            set { xValueMember = value ?? ""; Invalidate(); }
        }

        /// <summary>Comma-separated Y members; the stand-in draws the first.</summary>
        public string YValueMembers
        {
            get { return yValueMembers; }
            set { yValueMembers = value ?? ""; Invalidate(); }
        }
    }

    public class ChartElementCollection<T> : Collection<T> where T : ChartNamedElement
    {
        private readonly Chart chart;

        internal ChartElementCollection(Chart chart)
        {
            this.chart = chart;
        }

        public new T this[int index]
        {
            get { return base[index]; }
            set { base[index] = value; }
        }

        public T this[string name]
        {
            get
            {
                T found = this.FirstOrDefault(e => e.Name == name);
                if (found == null) throw new ArgumentException("No chart element named '" + name + "'.", "name");
                return found;
            }
        }

        protected override void InsertItem(int index, T item)
        {
            if (item == null) throw new ArgumentNullException("item");
            base.InsertItem(index, item);
            item.Chart = chart;
            chart.Invalidate();
        }

        protected override void SetItem(int index, T item)
        {
            if (item == null) throw new ArgumentNullException("item");
            base[index].Chart = null;
            base.SetItem(index, item);
            item.Chart = chart;
            chart.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            base[index].Chart = null;
            base.RemoveItem(index);
            chart.Invalidate();
        }

        protected override void ClearItems()
        {
            foreach (T item in this) item.Chart = null;
            base.ClearItems();
            chart.Invalidate();
        }
    }

    public class Chart : Control, ISupportInitialize
    {
        private static readonly Color[] Palette =
        {
            Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105),
            Color.FromArgb(255, 227, 130), Color.FromArgb(18, 156, 221), Color.FromArgb(202, 107, 75),
            Color.FromArgb(0, 92, 219), Color.FromArgb(243, 210, 136), Color.FromArgb(80, 99, 129)
        };

        /// <summary>
        /// Only these keywords are replaced; others that the real control expands, such as
        /// #AXISLABEL, #LABEL or #AVG, stay in the text as written.
        /// </summary>
        private static readonly Regex Keyword = new Regex(@"#(VALX|VALY|VAL|PERCENT|TOTAL|INDEX|SERIESNAME)(\{([^}]*)\})?", RegexOptions.IgnoreCase);

        private object dataSource;
        private IBindingList watchedList;
        private AntiAliasingStyles antiAliasing = AntiAliasingStyles.All;

        public Chart()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
            BackColor = Color.White;
            ChartAreas = new ChartElementCollection<ChartArea>(this);
            Legends = new ChartElementCollection<Legend>(this);
            Series = new ChartElementCollection<Series>(this);
            Titles = new ChartElementCollection<Title>(this);
        }

        public ChartElementCollection<ChartArea> ChartAreas { get; private set; }

        public ChartElementCollection<Legend> Legends { get; private set; }

        public ChartElementCollection<Series> Series { get; private set; }

        public ChartElementCollection<Title> Titles { get; private set; }

        public AntiAliasingStyles AntiAliasing
        {
            get { return antiAliasing; }
            set { antiAliasing = value; Invalidate(); }
        }

        /// <summary>The records the series read; a list that reports changes redraws the chart.</summary>
        [DefaultValue(null)]
        public object DataSource
        {
            get { return dataSource; }
            set
            {
                if (watchedList != null) watchedList.ListChanged -= OnListChanged;
                dataSource = value;
                watchedList = ListBindingHelper.GetList(value) as IBindingList;
                if (watchedList != null) watchedList.ListChanged += OnListChanged;
                Invalidate();
            }
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
            Invalidate();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && watchedList != null) watchedList.ListChanged -= OnListChanged;
            base.Dispose(disposing);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(BackColor);
            g.SmoothingMode = (antiAliasing & AntiAliasingStyles.Graphics) != 0 ? SmoothingMode.AntiAlias : SmoothingMode.None;
            g.TextRenderingHint = (antiAliasing & AntiAliasingStyles.Text) != 0 ? TextRenderingHint.AntiAlias : TextRenderingHint.SingleBitPerPixelGridFit;

            Rectangle area = ClientRectangle;
            area.Inflate(-4, -4);
            foreach (Title t in Titles)
                area = DrawTitle(g, t, area);
            if (ChartAreas.Count == 0 || area.Width < 20 || area.Height < 20) return;

            var drawn = new List<Series>();
            foreach (Series s in Series)
            {
                // All accepted series share one plot, however many chart areas exist, and a series
                // naming an area not in ChartAreas is not drawn; the real control gives each chart
                // area its own plot.
                if (s.ChartArea.Length == 0 || ChartAreas.Any(a => a.Name == s.ChartArea)) drawn.Add(s);
            }
            var points = drawn.ToDictionary(s => s, ReadPoints);
            // Once any series is a pie, only the first pie series is drawn and no bars at all.
            Series pie = drawn.FirstOrDefault(s => s.ChartType == SeriesChartType.Pie);

            var legendItems = new List<KeyValuePair<string, Color>>();
            // A single legend box at the right serves all series, whatever their Legend names or
            // the count of Legends, whereas the real control draws each legend with the series
            // assigned to it.
            if (Legends.Count > 0)
            {
                if (pie != null)
                {
                    double total = points[pie].Sum(p => Math.Abs(p.Y));
                    for (int i = 0; i < points[pie].Count; i++)
                        legendItems.Add(new KeyValuePair<string, Color>(FormatLabel(pie.LegendText.Length > 0 ? pie.LegendText : "#VALX", pie, points[pie][i], i, total), Palette[i % Palette.Length]));
                }
                else
                {
                    for (int i = 0; i < drawn.Count; i++)
                    {
                        // Keywords are not expanded in a bar series' LegendText: any text holding
                        // '#' is replaced by the series name, unlike the real control, which
                        // expands them.
                        string text = drawn[i].LegendText.Length > 0 && drawn[i].LegendText.IndexOf('#') < 0 ? drawn[i].LegendText : drawn[i].Name;
                        legendItems.Add(new KeyValuePair<string, Color>(text ?? "", Palette[i % Palette.Length]));
                    }
                }
                area = DrawLegend(g, legendItems, area);
            }

            if (pie != null)
                DrawPie(g, pie, points[pie], area);
            else
                DrawBars(g, drawn, points, area);
        }

        private void OnListChanged(object sender, ListChangedEventArgs e)
        {
            Invalidate();
        }

        private List<ChartPoint> ReadPoints(Series s)
        {
            var result = new List<ChartPoint>();
            var list = ListBindingHelper.GetList(dataSource) as IList;
            string yMember = s.YValueMembers.Split(',')[0].Trim();
            if (list == null || yMember.Length == 0) return result;
            PropertyDescriptorCollection props = ListBindingHelper.GetListItemProperties(list);
            PropertyDescriptor yProp = props.Find(yMember, true);
            PropertyDescriptor xProp = s.XValueMember.Length == 0 ? null : props.Find(s.XValueMember, true);
            if (yProp == null) return result;
            for (int i = 0; i < list.Count; i++)
            {
                object y = yProp.GetValue(list[i]);
                object x = xProp == null ? (object)(i + 1) : xProp.GetValue(list[i]);
                double value = 0;
                if (y != null && !(y is DBNull))
                {
                    try { value = Convert.ToDouble(y, CultureInfo.InvariantCulture); }
                    catch (Exception) { value = 0; }
                }
                result.Add(new ChartPoint { X = x is DBNull ? null : x, Y = value });
            }
            return result;
        }

        private static string FormatX(object x, string format)
        {
            if (x == null) return "";
            if (!string.IsNullOrEmpty(format) && x is IFormattable) return ((IFormattable)x).ToString(format, CultureInfo.CurrentCulture);
            if (x is DateTime) return ((DateTime)x).ToString("d", CultureInfo.CurrentCulture);
            return Convert.ToString(x, CultureInfo.CurrentCulture);
        }

        private static string FormatLabel(string pattern, Series s, ChartPoint p, int index, double total)
        {
            return Keyword.Replace(pattern, m =>
            {
                string format = m.Groups[3].Success ? m.Groups[3].Value : null;
                switch (m.Groups[1].Value.ToUpperInvariant())
                {
                    case "VALX":
                        return FormatX(p.X, format);
                    case "PERCENT":
                        return (total == 0 ? 0 : p.Y / total).ToString(format ?? "P1", CultureInfo.CurrentCulture);
                    case "TOTAL":
                        return total.ToString(format ?? "G", CultureInfo.CurrentCulture);
                    case "INDEX":
                        return index.ToString(CultureInfo.CurrentCulture);
                    case "SERIESNAME":
                        return s.Name ?? "";
                    default:
                        return p.Y.ToString(format ?? "G", CultureInfo.CurrentCulture);
                }
            });
        }

        private static Rectangle DrawTitle(Graphics g, Title t, Rectangle area)
        {
            if (t.Text.Length == 0) return area;
            int height = (int)Math.Ceiling(t.Font.GetHeight(g)) + 6;
            var rect = new Rectangle(area.X, area.Y, area.Width, height);
            if (t.BackColor.A > 0)
            {
                if (t.BackGradientStyle == GradientStyle.None)
                {
                    using (var brush = new SolidBrush(t.BackColor))
                        g.FillRectangle(brush, rect);
                }
                else
                {
                    float angle = t.BackGradientStyle == GradientStyle.TopBottom ? 90f
                        : t.BackGradientStyle == GradientStyle.DiagonalRight ? 45f
                        : t.BackGradientStyle == GradientStyle.DiagonalLeft ? 135f : 0f;
                    // The second gradient colour is a lightened BackColor; a real title blends
                    // into its BackSecondaryColor, a property this stub lacks.
                    using (var brush = new LinearGradientBrush(rect, t.BackColor, ControlPaint.LightLight(t.BackColor), angle))
                        g.FillRectangle(brush, rect);
                }
            }
            using (var format = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap })
            {
                if (t.TextStyle == TextStyle.Shadow)
                {
                    var shadow = rect;
                    shadow.Offset(1, 1);
                    using (var brush = new SolidBrush(Color.FromArgb(128, Color.Black)))
                        g.DrawString(t.Text, t.Font, brush, shadow, format);
                }
                using (var brush = new SolidBrush(t.ForeColor))
                    g.DrawString(t.Text, t.Font, brush, rect, format);
            }
            return new Rectangle(area.X, area.Y + height + 4, area.Width, Math.Max(area.Height - height - 4, 0));
        }

        private Rectangle DrawLegend(Graphics g, List<KeyValuePair<string, Color>> items, Rectangle area)
        {
            if (items.Count == 0) return area;
            int line = (int)Math.Ceiling(Font.GetHeight(g)) + 2;
            int swatch = line - 4;
            float widest = items.Max(i => g.MeasureString(i.Key, Font).Width);
            int width = (int)Math.Min(widest + swatch + 12, area.Width * 0.45f);
            int height = Math.Min(items.Count * line + 6, area.Height);
            var box = new Rectangle(area.Right - width, area.Y + (area.Height - height) / 2, width, height);
            using (var format = new StringFormat { Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap, LineAlignment = StringAlignment.Center })
            using (var text = new SolidBrush(ForeColor))
            {
                for (int i = 0; i < items.Count && (i + 1) * line <= height; i++)
                {
                    int y = box.Y + 3 + i * line;
                    using (var brush = new SolidBrush(items[i].Value))
                        g.FillRectangle(brush, box.X + 3, y + 2, swatch, swatch);
                    g.DrawString(items[i].Key, Font, text, new RectangleF(box.X + swatch + 8, y, box.Width - swatch - 10, line), format);
                }
            }
            return new Rectangle(area.X, area.Y, Math.Max(area.Width - width - 6, 0), area.Height);
        }

        private void DrawPie(Graphics g, Series s, List<ChartPoint> points, Rectangle area)
        {
            double total = points.Sum(p => Math.Abs(p.Y));
            int side = Math.Min(area.Width, area.Height) - 8;
            if (side < 10) return;
            var circle = new Rectangle(area.X + (area.Width - side) / 2, area.Y + (area.Height - side) / 2, side, side);
            if (total == 0)
            {
                g.DrawEllipse(Pens.Silver, circle);
                DrawNoData(g, area);
                return;
            }
            bool labels = !string.Equals(s["PieLabelStyle"], "Disabled", StringComparison.OrdinalIgnoreCase);
            float start = -90f;
            using (var format = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
            using (var text = new SolidBrush(ForeColor))
            {
                for (int i = 0; i < points.Count; i++)
                {
                    float sweep = (float)(Math.Abs(points[i].Y) / total * 360.0);
                    if (sweep <= 0) continue;
                    using (var brush = new SolidBrush(Palette[i % Palette.Length]))
                        g.FillPie(brush, circle, start, sweep);
                    g.DrawPie(Pens.White, circle, start, sweep);
                    if (labels)
                    {
                        double mid = (start + sweep / 2) * Math.PI / 180.0;
                        var at = new PointF(circle.X + side / 2f + (float)(Math.Cos(mid) * side * 0.33), circle.Y + side / 2f + (float)(Math.Sin(mid) * side * 0.33));
                        g.DrawString(FormatX(points[i].X, null), Font, text, at, format);
                    }
                    start += sweep;
                }
            }
        }

        private void DrawBars(Graphics g, List<Series> drawn, Dictionary<Series, List<ChartPoint>> points, Rectangle area)
        {
            List<ChartPoint> first = drawn.Count == 0 ? null : points[drawn[0]];
            if (first == null || first.Count == 0)
            {
                DrawNoData(g, area);
                return;
            }
            double min = Math.Min(0, drawn.SelectMany(s => points[s]).Min(p => p.Y));
            double max = Math.Max(0, drawn.SelectMany(s => points[s]).Max(p => p.Y));
            if (max == min) max = min + 1;
            double step = NiceStep((max - min) / 5);
            min = Math.Floor(min / step) * step;
            max = Math.Ceiling(max / step) * step;

            int lineHeight = (int)Math.Ceiling(Font.GetHeight(g));
            float labelWidth = Math.Min(first.Max(p => g.MeasureString(FormatX(p.X, null), Font).Width) + 6, area.Width * 0.35f);
            var plot = new Rectangle(area.X + (int)labelWidth, area.Y + 2, area.Width - (int)labelWidth - 10, area.Height - lineHeight - 8);
            if (plot.Width < 10 || plot.Height < 10) return;

            Func<double, float> toX = v => plot.X + (float)((v - min) / (max - min) * plot.Width);
            using (var text = new SolidBrush(ForeColor))
            using (var center = new StringFormat { Alignment = StringAlignment.Center })
            using (var right = new StringFormat { Alignment = StringAlignment.Far, LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap })
            {
                for (double v = min; v <= max + step / 2; v += step)
                {
                    float x = toX(v);
                    g.DrawLine(Pens.Gainsboro, x, plot.Top, x, plot.Bottom);
                    g.DrawString(ShortNumber(v), Font, text, x, plot.Bottom + 3, center);
                }

                float slot = (float)plot.Height / first.Count;
                float barHeight = Math.Max(slot * 0.7f / drawn.Count, 1f);
                for (int i = 0; i < first.Count; i++)
                {
                    // The first record takes the top slot, whereas the real Bar chart places the
                    // first point nearest the axis origin, at the bottom.
                    float top = plot.Y + i * slot;
                    g.DrawString(FormatX(first[i].X, null), Font, text, new RectangleF(area.X, top, labelWidth - 4, slot), right);
                    for (int si = 0; si < drawn.Count; si++)
                    {
                        List<ChartPoint> pts = points[drawn[si]];
                        if (i >= pts.Count) continue;
                        float x0 = toX(0), x1 = toX(pts[i].Y);
                        using (var brush = new SolidBrush(Palette[si % Palette.Length]))
                            g.FillRectangle(brush, Math.Min(x0, x1), top + slot * 0.15f + si * barHeight, Math.Max(Math.Abs(x1 - x0), 1f), barHeight);
                    }
                }
                g.DrawLine(Pens.Gray, toX(0), plot.Top, toX(0), plot.Bottom);
                g.DrawLine(Pens.Gray, plot.Left, plot.Bottom, plot.Right, plot.Bottom);
            }
        }

        private void DrawNoData(Graphics g, Rectangle area)
        {
            using (var format = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                g.DrawString("No data", Font, Brushes.Gray, area, format);
        }

        private static double NiceStep(double rough)
        {
            double power = Math.Pow(10, Math.Floor(Math.Log10(rough)));
            double f = rough / power;
            return (f <= 1 ? 1 : f <= 2 ? 2 : f <= 5 ? 5 : 10) * power;
        }

        private static string ShortNumber(double v)
        {
            double a = Math.Abs(v);
            // Axis numbers are shortened with K and M here; the real axis labels show plain
            // numbers unless a label format is set.
            if (a >= 1e6) return (v / 1e6).ToString("0.#", CultureInfo.CurrentCulture) + "M";
            if (a >= 1e3) return (v / 1e3).ToString("0.#", CultureInfo.CurrentCulture) + "K";
            return v.ToString("0.##", CultureInfo.CurrentCulture);
        }

        private sealed class ChartPoint
        {
            public object X;
            public double Y;
        }
    }
}
