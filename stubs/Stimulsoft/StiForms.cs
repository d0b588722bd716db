// Stand-in for the report engine's viewer and designer windows (Stimulsoft.Report): a plain
// preview window showing the stand-in's pages (with Print and Close), and a plain text editor for
// report template files.

using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using System.Xml.Linq;

namespace Stimulsoft.Report
{
    internal sealed class StiPreviewForm : Form
    {
        // A4 portrait in hundredths of an inch, drawn one unit per pixel.
        private static readonly Size PageSize = new Size(827, 1169);
        private const int PageMargin = 50;
        private const int Gap = 12;

        private readonly StiReport report;
        private readonly StiLayout layout;
        private readonly List<StiPage> pages;
        private readonly ToolStripStatusLabel status;

        public StiPreviewForm(StiReport report, List<StiBlock> blocks, string notice)
        {
            this.report = report;
            Text = "Report preview - " + report.Title;
            StartPosition = FormStartPosition.CenterScreen;
            Size = new Size(PageSize.Width + 2 * Gap + 60, 760);
            ShowInTaskbar = false;

            layout = new StiLayout(report.Culture);
            using (var bmp = new Bitmap(1, 1))
            using (Graphics g = Graphics.FromImage(bmp))
            {
                // The page size and margins are fixed here and are not read from the report's page
                // settings, which the Stimulsoft viewer follows.
                var bounds = new RectangleF(PageMargin, PageMargin, PageSize.Width - 2 * PageMargin, PageSize.Height - 2 * PageMargin);
                pages = layout.Layout(blocks, g, bounds, report.Title);
            }

            var view = new PagesView(this) { Location = new Point(0, 0) };
            view.Size = new Size(PageSize.Width + 2 * Gap, pages.Count * (PageSize.Height + Gap) + Gap);
            var scroller = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.AppWorkspace };
            scroller.Controls.Add(view);

            // Only Print and Close are offered. The Stimulsoft viewer also has zoom, page
            // navigation, export and save.
            var tools = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
            var print = new ToolStripButton("Print...");
            print.Click += (s, e) =>
            {
                string problem = report.PrintPages(true, this);
                if (problem != null) status.Text = problem;
            };
            var close = new ToolStripButton("Close");
            close.Click += (s, e) => Close();
            tools.Items.Add(print);
            tools.Items.Add(close);

            var bar = new StatusStrip();
            status = new ToolStripStatusLabel(notice ?? (pages.Count + (pages.Count == 1 ? " page" : " pages")));
            bar.Items.Add(status);

            Controls.Add(scroller);
            Controls.Add(tools);
            Controls.Add(bar);
            if (notice != null) Text += " (" + notice + ")";
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) layout.Dispose();
            base.Dispose(disposing);
        }

        private Rectangle PageRect(int index)
        {
            return new Rectangle(Gap, Gap + index * (PageSize.Height + Gap), PageSize.Width, PageSize.Height);
        }

        private sealed class PagesView : Control
        {
            private readonly StiPreviewForm owner;

            public PagesView(StiPreviewForm owner)
            {
                this.owner = owner;
                DoubleBuffered = true;
                BackColor = SystemColors.AppWorkspace;
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                for (int i = 0; i < owner.pages.Count; i++)
                {
                    Rectangle r = owner.PageRect(i);
                    if (!r.IntersectsWith(e.ClipRectangle)) continue;
                    e.Graphics.FillRectangle(Brushes.White, r);
                    e.Graphics.DrawRectangle(Pens.DimGray, r);
                    e.Graphics.TranslateTransform(r.X, r.Y);
                    StiLayout.DrawPage(owner.pages[i], e.Graphics);
                    e.Graphics.ResetTransform();
                }
            }

            protected override void OnMouseClick(MouseEventArgs e)
            {
                base.OnMouseClick(e);
                for (int i = 0; i < owner.pages.Count; i++)
                {
                    Rectangle r = owner.PageRect(i);
                    if (!r.Contains(e.Location)) continue;
                    var p = new PointF(e.X - r.X, e.Y - r.Y);
                    foreach (StiDrawOp op in owner.pages[i].Ops)
                    {
                        if (op.Component != null && op.Bounds.Contains(p))
                        {
                            owner.report.RaiseGotoComp(new StiGotoCompEventArgs(op.Component, op.Text));
                            return;
                        }
                    }
                }
            }
        }
    }

    /// <summary>Edits a report template as text; Save As checks that the text is a template.</summary>
    internal sealed class StiDesignerForm : Form
    {
        /// <summary>
        /// The Stimulsoft designer is a visual editor of pages, bands and components. Here the
        /// template is edited as raw text, and nothing is drawn or previewed.
        /// </summary>
        private readonly TextBox editor;
        private readonly string path;

        public StiDesignerForm(string path, string text)
        {
            this.path = path;
            Text = "Report template" + (path == null ? "" : " - " + Path.GetFileName(path));
            StartPosition = FormStartPosition.CenterScreen;
            Size = new Size(700, 520);
            ShowInTaskbar = false;

            editor = new TextBox
            {
                Multiline = true,
                ScrollBars = ScrollBars.Both,
                WordWrap = false,
                AcceptsReturn = true,
                AcceptsTab = true,
                Dock = DockStyle.Fill,
                Font = new Font(FontFamily.GenericMonospace, 9f),
                Text = text.Replace("\r\n", "\n").Replace("\n", Environment.NewLine)
            };

            var tools = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
            var save = new ToolStripButton("Save as...");
            save.Click += (s, e) => SaveAs();
            var close = new ToolStripButton("Close");
            close.Click += (s, e) => Close();
            tools.Items.Add(save);
            tools.Items.Add(close);

            Controls.Add(editor);
            Controls.Add(tools);
        }

        protected override void OnShown(EventArgs e)
        {
            base.OnShown(e);
            editor.Select(0, 0);
        }

        private void SaveAs()
        {
            try
            {
                // The only check is that the text is XML with a root element named Report, in any
                // letter case. Nothing else in the template is checked.
                XElement root = XDocument.Parse(editor.Text).Root;
                if (root == null || !string.Equals(root.Name.LocalName, "Report", StringComparison.OrdinalIgnoreCase))
                    throw new InvalidDataException("The root element must be Report.");
            }
            catch (Exception ex)
            {
                MessageBox.Show(this, "Not a report template: " + ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            using (var dlg = new SaveFileDialog())
            {
                dlg.Filter = "Report template (*.mrt)|*.mrt|All files (*.*)|*.*";
                dlg.DefaultExt = "mrt";
                if (path != null)
                {
                    dlg.InitialDirectory = Path.GetDirectoryName(path);
                    dlg.FileName = Path.GetFileName(path);
                }
                if (dlg.ShowDialog(this) == DialogResult.OK)
                    File.WriteAllText(dlg.FileName, editor.Text);
            }
        }
    }
}
