// Stand-in for the report engine's page rendering (Stimulsoft.Report): lays the plain content
// (title, variables, one table per registered DataTable) out on pages and draws a page on any
// Graphics, the preview window's or a printer's.

using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;

namespace Stimulsoft.Report
{
    internal sealed class StiDrawOp
    {
        public RectangleF Bounds;
        public string Text;
        public Font Font;
        public Image Image;
        public bool Wrap;
        public bool Shade;
        public bool Rule;
        public string Component;
    }

    /// <summary>
    /// Stimulsoft's StiPage is a report component that holds other components and has its own size
    /// and margins, but in this stub it holds only the draw operations laid out for one previewed
    /// or printed page.
    /// </summary>
    internal sealed class StiPage
    {
        public readonly List<StiDrawOp> Ops = new List<StiDrawOp>();
    }

    internal sealed class StiLayout : IDisposable
    {
        // Tables with more columns than this print each row as one wrapped paragraph.
        private const int MaxGridColumns = 6;
        private const float MaxImageSide = 96f;

        private readonly Font titleFont = new Font(FontFamily.GenericSansSerif, 14f, FontStyle.Bold);
        private readonly Font headingFont = new Font(FontFamily.GenericSansSerif, 10f, FontStyle.Bold);
        private readonly Font boldFont = new Font(FontFamily.GenericSansSerif, 8f, FontStyle.Bold);
        private readonly Font textFont = new Font(FontFamily.GenericSansSerif, 8f);
        private readonly Font noteFont = new Font(FontFamily.GenericSansSerif, 7f, FontStyle.Italic);
        private readonly CultureInfo culture;

        private List<StiPage> pages;
        private StiPage page;
        private RectangleF area;
        private float y;
        private Graphics g;

        public StiLayout(CultureInfo culture)
        {
            this.culture = culture;
        }

        /// <summary>Lays the blocks out in bounds (page units of g); every page gets a footer.</summary>
        public List<StiPage> Layout(IList<StiBlock> blocks, Graphics graphics, RectangleF bounds, string title)
        {
            g = graphics;
            float footer = textFont.GetHeight(g) + 4f;
            area = new RectangleF(bounds.X, bounds.Y, bounds.Width, Math.Max(bounds.Height - footer, 50f));
            pages = new List<StiPage>();
            NewPage();

            foreach (StiBlock b in blocks)
            {
                switch (b.Kind)
                {
                    case StiBlockKind.PageBreak:
                        if (y > area.Top) NewPage();
                        break;
                    case StiBlockKind.Title:
                        AddText(b.Text, titleFont, area.Left, area.Width, null, 4f);
                        break;
                    case StiBlockKind.Note:
                        AddText(b.Text, noteFont, area.Left, area.Width, null, 6f);
                        break;
                    case StiBlockKind.Heading:
                        AddHeading(b.Text);
                        break;
                    case StiBlockKind.Field:
                        AddField(b);
                        break;
                    case StiBlockKind.Image:
                        AddImage(b);
                        break;
                    case StiBlockKind.Table:
                        AddTable(b);
                        break;
                }
            }

            for (int i = 0; i < pages.Count; i++)
            {
                string text = title + "  -  page " + (i + 1).ToString(culture) + " of " + pages.Count.ToString(culture);
                pages[i].Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left, area.Bottom + 4f, area.Width, footer), Text = text, Font = noteFont });
            }
            return pages;
        }

        /// <summary>Draws one page; op coordinates are page units of the target Graphics.</summary>
        public static void DrawPage(StiPage p, Graphics graphics)
        {
            using (var wrap = new StringFormat())
            using (var line = new StringFormat(StringFormatFlags.NoWrap))
            {
                wrap.Trimming = StringTrimming.Word;
                line.Trimming = StringTrimming.EllipsisCharacter;
                foreach (StiDrawOp op in p.Ops)
                {
                    if (op.Shade)
                        graphics.FillRectangle(Brushes.Gainsboro, op.Bounds);
                    if (op.Rule)
                        graphics.DrawLine(Pens.Gray, op.Bounds.Left, op.Bounds.Top, op.Bounds.Right, op.Bounds.Top);
                    if (op.Image != null)
                        graphics.DrawImage(op.Image, op.Bounds);
                    if (!string.IsNullOrEmpty(op.Text))
                        graphics.DrawString(op.Text, op.Font, Brushes.Black, op.Bounds, op.Wrap ? wrap : line);
                }
            }
        }

        public void Dispose()
        {
            titleFont.Dispose();
            headingFont.Dispose();
            boldFont.Dispose();
            textFont.Dispose();
            noteFont.Dispose();
        }

        private void NewPage()
        {
            page = new StiPage();
            pages.Add(page);
            y = area.Top;
        }

        private void Need(float height)
        {
            if (y + height > area.Bottom && y > area.Top) NewPage();
        }

        private float Measure(string text, Font font, float width)
        {
            return g.MeasureString(string.IsNullOrEmpty(text) ? " " : text, font, Math.Max((int)width, 1)).Height;
        }

        private void AddText(string text, Font font, float left, float width, string component, float after)
        {
            float h = Measure(text, font, width);
            Need(h);
            page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(left, y, width, h), Text = text, Font = font, Wrap = true, Component = component });
            y += h + after;
        }

        private void AddHeading(string text)
        {
            float h = Measure(text, headingFont, area.Width);
            // A heading is kept with at least one line after it.
            Need(h + 2f * textFont.GetHeight(g) + 6f);
            y += 4f;
            page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left, y, area.Width, h), Text = text, Font = headingFont, Wrap = true });
            y += h;
            page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left, y, area.Width, 1f), Rule = true });
            y += 3f;
        }

        private void AddField(StiBlock b)
        {
            float labelWidth = Math.Min(area.Width * 0.3f, 160f);
            float valueWidth = area.Width - labelWidth;
            float h = Math.Max(Measure(b.Text, boldFont, labelWidth), Measure(b.Value, textFont, valueWidth));
            Need(h);
            page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left, y, labelWidth, h), Text = b.Text, Font = boldFont, Wrap = true, Component = b.Name });
            page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left + labelWidth, y, valueWidth, h), Text = b.Value, Font = textFont, Wrap = true, Component = b.Name });
            y += h + 1f;
        }

        private void AddImage(StiBlock b)
        {
            float labelWidth = Math.Min(area.Width * 0.3f, 160f);
            SizeF size = b.Image.Size;
            float scale = Math.Min(1f, MaxImageSide / Math.Max(Math.Max(size.Width, size.Height), 1f));
            var imageSize = new SizeF(size.Width * scale, size.Height * scale);
            float h = Math.Max(imageSize.Height, textFont.GetHeight(g));
            Need(h);
            page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left, y, labelWidth, textFont.GetHeight(g)), Text = b.Text, Font = boldFont, Component = b.Name });
            page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(new PointF(area.Left + labelWidth, y), imageSize), Image = b.Image, Component = b.Name });
            y += h + 2f;
        }

        private void AddTable(StiBlock b)
        {
            AddHeading(b.Text);
            if (b.Rows.Count == 0)
            {
                AddText("(no rows)", noteFont, area.Left, area.Width, b.Name, 2f);
                return;
            }
            if (b.Columns.Length <= MaxGridColumns)
                AddGrid(b);
            else
                AddParagraphs(b);
        }

        private void AddGrid(StiBlock b)
        {
            float colWidth = area.Width / b.Columns.Length;
            float rowHeight = textFont.GetHeight(g) + 3f;
            AddGridHeader(b, colWidth, rowHeight);
            for (int r = 0; r < b.Rows.Count; r++)
            {
                if (y + rowHeight > area.Bottom)
                {
                    NewPage();
                    AddGridHeader(b, colWidth, rowHeight);
                }
                string component = b.Name + "[" + r.ToString(CultureInfo.InvariantCulture) + "]";
                for (int c = 0; c < b.Columns.Length; c++)
                    page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left + c * colWidth, y, colWidth - 2f, rowHeight), Text = b.Rows[r][c], Font = textFont, Component = component });
                y += rowHeight;
            }
            y += 4f;
        }

        private void AddGridHeader(StiBlock b, float colWidth, float rowHeight)
        {
            page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left, y, area.Width, rowHeight), Shade = true });
            for (int c = 0; c < b.Columns.Length; c++)
                page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left + c * colWidth, y, colWidth - 2f, rowHeight), Text = b.Columns[c], Font = boldFont });
            y += rowHeight;
        }

        private void AddParagraphs(StiBlock b)
        {
            for (int r = 0; r < b.Rows.Count; r++)
            {
                string[] row = b.Rows[r];
                string text = "#" + (r + 1).ToString(culture) + "   " +
                              string.Join("   ", b.Columns.Select((c, i) => c + ": " + row[i]));
                float h = Measure(text, textFont, area.Width);
                Need(h);
                if (r % 2 == 1)
                    page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left, y, area.Width, h), Shade = true });
                page.Ops.Add(new StiDrawOp { Bounds = new RectangleF(area.Left, y, area.Width, h), Text = text, Font = textFont, Wrap = true, Component = b.Name + "[" + r.ToString(CultureInfo.InvariantCulture) + "]" });
                y += h + 2f;
            }
            y += 4f;
        }
    }
}
