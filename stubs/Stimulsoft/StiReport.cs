// Stand-in for the report engine's StiReport (Stimulsoft.Report). It renders no designed layout:
// it shows or prints a plain page listing the report variables, then the rows of each registered
// table, so a user sees what the program sent to the report.
//
// Report template format (what Load reads; the files in Default\Reports are written in it):
// a small UTF-8 XML file.
//
//   <?xml version="1.0" encoding="utf-8"?>
//   <Report Title="Sales invoice">
//     <Variable Name="FormGuid" Value="11200" />
//     <Variable Name="companyname" />
//     <Variable Name="reporttitle" Caption="Title" />
//   </Report>
//
// - Report (root, required): Title (optional) heads the page; without it the file name is used.
// - Variable (optional, any number): declares a report variable. Value (optional) is its initial
//   value, which the indexer returns until the program sets another (the form settings read
//   "FormGuid" this way to check a template belongs to a form). Caption (optional) is the label
//   printed for it. Declared variables print first, in file order; variables the program sets
//   without a declaration print after them.
// - Anything else in the file is ignored. A file that is not XML, or whose root is not Report,
//   makes Load throw InvalidDataException; a missing file makes it throw FileNotFoundException.
//   The program either catches these (the form settings' compatibility check) or lets them reach
//   its error handler.
// Windows paths ("Default\Reports\INV002.mrt") are also looked up with "/" separators, relative
// to the current directory and then to the program's directory.

using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml;
using System.Xml.Linq;

namespace Stimulsoft.Report
{
    public delegate void StiGotoCompEventHandler(object sender, StiGotoCompEventArgs e);

    public class StiReport : IDisposable
    {
        private readonly List<StiVariable> variables = new List<StiVariable>();
        private readonly List<DataSet> registeredData = new List<DataSet>();
        private List<StiBlock> renderedBlocks;
        private string templatePath;
        private string templateText;
        private string title;
        private bool compiled;
        private bool disposed;

        public StiReport()
        {
            GlobalizationManager = new StiGlobalizationManager();
            SubReports = new StiReportsCollection();
        }

        /// <summary>Raised when the user clicks a listed value in the preview window.</summary>
        public event StiGotoCompEventHandler GotoComp;

        /// <summary>Raised after the report has been sent to a printer.</summary>
        public event EventHandler Printed;

        public StiGlobalizationManager GlobalizationManager { get; private set; }

        /// <summary>Reports whose pages follow this report's own pages.</summary>
        public StiReportsCollection SubReports { get; private set; }

        public bool IsRendered { get; set; }

        /// <summary>Value of a report variable; a variable never set gives its template value or Nothing.</summary>
        public object this[string name]
        {
            get
            {
                StiVariable v = FindVariable(name);
                return v == null ? null : v.Value;
            }
            set
            {
                StiVariable v = FindVariable(name);
                if (v == null)
                {
                    v = new StiVariable { Name = name };
                    variables.Add(v);
                }
                v.Value = value;
                IsRendered = false;
            }
        }

        internal string Title
        {
            get { return string.IsNullOrEmpty(title) ? "Report" : title; }
        }

        internal CultureInfo Culture
        {
            get { return GlobalizationManager.Culture ?? CultureInfo.CurrentCulture; }
        }

        /// <summary>Reads a report template (format above) and clears the data of any earlier one.</summary>
        public void Load(string path)
        {
            CheckDisposed();
            string file = ResolvePath(path);
            if (file == null)
                throw new FileNotFoundException("Report template not found: " + path, path);

            string text = File.ReadAllText(file);
            XElement root;
            try
            {
                root = XDocument.Parse(text).Root;
            }
            catch (XmlException ex)
            {
                throw new InvalidDataException("Not a report template: " + path + " (" + ex.Message + ")", ex);
            }
            if (root == null || !string.Equals(root.Name.LocalName, "Report", StringComparison.OrdinalIgnoreCase))
                throw new InvalidDataException("Not a report template (the root element must be Report): " + path);

            variables.Clear();
            registeredData.Clear();
            renderedBlocks = null;
            IsRendered = false;
            compiled = false;
            templatePath = file;
            templateText = text;
            title = Attr(root, "Title");
            if (string.IsNullOrEmpty(title))
                title = Path.GetFileNameWithoutExtension(file);

            foreach (XElement e in root.Elements())
            {
                if (!string.Equals(e.Name.LocalName, "Variable", StringComparison.OrdinalIgnoreCase))
                    continue;
                string name = Attr(e, "Name");
                if (string.IsNullOrEmpty(name) || FindVariable(name) != null)
                    continue;
                variables.Add(new StiVariable { Name = name, Value = Attr(e, "Value"), Caption = Attr(e, "Caption"), Declared = true });
            }
        }

        /// <summary>Checks that a template is loaded; there is nothing else to compile.</summary>
        public void Compile()
        {
            CheckDisposed();
            if (templatePath == null)
                throw new InvalidOperationException("No report template is loaded.");
            compiled = true;
        }

        /// <summary>Registers the tables of a data set; a set registered again is read once.</summary>
        public void RegData(DataSet dataSet)
        {
            CheckDisposed();
            if (dataSet != null && !registeredData.Contains(dataSet))
                registeredData.Add(dataSet);
            IsRendered = false;
        }

        /// <summary>Builds the page content: this report's variables and tables, then each sub-report.</summary>
        public void Render(bool showProgress)
        {
            CheckDisposed();
            var blocks = new List<StiBlock>();
            if (templatePath != null)
                AddOwnBlocks(blocks);
            foreach (StiReport sub in SubReports)
            {
                if (sub == null) continue;
                if (sub.renderedBlocks == null) sub.Render(false);
                if (blocks.Count > 0) blocks.Add(new StiBlock(StiBlockKind.PageBreak));
                blocks.AddRange(sub.renderedBlocks);
            }
            if (blocks.Count == 0)
                blocks.Add(new StiBlock(StiBlockKind.Note) { Text = "(The report is empty: no template and no sub-reports.)" });
            renderedBlocks = blocks;
            IsRendered = true;
        }

        /// <summary>Shows the preview window without blocking.</summary>
        public void Show()
        {
            ShowPreview(null, false, null);
        }

        /// <summary>Shows the preview window, as a dialog when dialogWindow is True.</summary>
        public void Show(bool dialogWindow)
        {
            ShowPreview(null, dialogWindow, null);
        }

        /// <summary>Shows the preview window owned by a form, without blocking.</summary>
        public void Show(IWin32Window owner)
        {
            ShowPreview(owner, false, null);
        }

        /// <summary>
        /// Prints to the default printer without a dialog. Without a usable printer the preview
        /// window opens instead and says why.
        /// </summary>
        public void Print()
        {
            string problem = PrintPages(false, null);
            if (problem != null)
                ShowPreview(null, false, problem);
        }

        /// <summary>Opens the template editor (a text editor for the format above).</summary>
        public void Design(bool dialogWindow)
        {
            CheckDisposed();
            var form = new StiDesignerForm(templatePath, templateText ?? SampleTemplate());
            if (dialogWindow)
            {
                using (form) form.ShowDialog();
            }
            else
            {
                form.Show();
            }
        }

        public void Dispose()
        {
            if (disposed) return;
            disposed = true;
            variables.Clear();
            registeredData.Clear();
            renderedBlocks = null;
            SubReports.Clear();
        }

        internal void RaiseGotoComp(StiGotoCompEventArgs e)
        {
            StiGotoCompEventHandler h = GotoComp;
            if (h != null) h(this, e);
        }

        internal List<StiBlock> RenderedBlocks()
        {
            if (!IsRendered || renderedBlocks == null) Render(false);
            return renderedBlocks;
        }

        /// <summary>Prints the rendered pages; returns Nothing when done or cancelled, else the problem.</summary>
        internal string PrintPages(bool withDialog, IWin32Window owner)
        {
            CheckDisposed();
            List<StiBlock> blocks = RenderedBlocks();
            try
            {
                using (var doc = new System.Drawing.Printing.PrintDocument())
                {
                    doc.DocumentName = Title;
                    if (withDialog)
                    {
                        using (var dlg = new PrintDialog())
                        {
                            dlg.Document = doc;
                            dlg.UseEXDialog = true;
                            if (dlg.ShowDialog(owner) != DialogResult.OK) return null;
                        }
                    }
                    if (System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count == 0 || !doc.PrinterSettings.IsValid)
                        return "No printer is installed.";

                    using (var layout = new StiLayout(Culture))
                    {
                        List<StiPage> pages = null;
                        int next = 0;
                        doc.PrintPage += (s, e) =>
                        {
                            if (pages == null)
                                pages = layout.Layout(blocks, e.Graphics, e.MarginBounds, Title);
                            if (next < pages.Count)
                                StiLayout.DrawPage(pages[next], e.Graphics);
                            next++;
                            e.HasMorePages = next < pages.Count;
                        };
                        doc.Print();
                    }
                }
            }
            catch (Exception ex)
            {
                return "Printing failed: " + ex.Message;
            }
            EventHandler h = Printed;
            if (h != null) h(this, EventArgs.Empty);
            return null;
        }

        private void ShowPreview(IWin32Window owner, bool modal, string notice)
        {
            CheckDisposed();
            var form = new StiPreviewForm(this, RenderedBlocks(), notice);
            if (modal)
            {
                using (form) form.ShowDialog(owner);
            }
            else if (owner is Form)
            {
                form.Show(owner);
            }
            else
            {
                form.Show();
            }
        }

        private void AddOwnBlocks(List<StiBlock> blocks)
        {
            CultureInfo culture = Culture;
            blocks.Add(new StiBlock(StiBlockKind.Title) { Text = Title });
            blocks.Add(new StiBlock(StiBlockKind.Note)
            {
                Text = "Template " + Path.GetFileName(templatePath) + (compiled ? "" : " (not compiled)") +
                       ", printed " + DateTime.Now.ToString("g", culture)
            });

            if (variables.Count > 0)
            {
                blocks.Add(new StiBlock(StiBlockKind.Heading) { Text = "Variables" });
                foreach (StiVariable v in variables.Where(x => x.Declared).Concat(variables.Where(x => !x.Declared)))
                {
                    string label = string.IsNullOrEmpty(v.Caption) ? v.Name : v.Caption;
                    if (v.Value is System.Drawing.Image)
                        blocks.Add(new StiBlock(StiBlockKind.Image) { Name = v.Name, Text = label, Image = (System.Drawing.Image)v.Value });
                    else
                        blocks.Add(new StiBlock(StiBlockKind.Field) { Name = v.Name, Text = label, Value = StiFormat.Value(v.Value, culture) });
                }
            }

            foreach (DataSet ds in registeredData)
            {
                foreach (DataTable table in ds.Tables)
                {
                    var block = new StiBlock(StiBlockKind.Table) { Name = table.TableName, Text = table.TableName + " (" + table.Rows.Count + " rows)" };
                    block.Columns = table.Columns.Cast<DataColumn>().Select(c => c.ColumnName).ToArray();
                    foreach (DataRow row in table.Rows)
                    {
                        if (row.RowState == DataRowState.Deleted) continue;
                        block.Rows.Add(table.Columns.Cast<DataColumn>().Select(c => StiFormat.Value(row[c], culture)).ToArray());
                    }
                    blocks.Add(block);
                }
            }
        }

        private string SampleTemplate()
        {
            var root = new XElement("Report", new XAttribute("Title", templatePath == null ? "New report" : Title));
            foreach (StiVariable v in variables)
                root.Add(new XElement("Variable", new XAttribute("Name", v.Name)));
            if (!variables.Any())
            {
                root.Add(new XElement("Variable", new XAttribute("Name", "FormGuid"), new XAttribute("Value", "")));
                root.Add(new XElement("Variable", new XAttribute("Name", "companyname")));
            }
            return new XDeclaration("1.0", "utf-8", null) + Environment.NewLine + root;
        }

        private StiVariable FindVariable(string name)
        {
            return variables.FirstOrDefault(v => string.Equals(v.Name, name, StringComparison.OrdinalIgnoreCase));
        }

        private void CheckDisposed()
        {
            if (disposed) throw new ObjectDisposedException("StiReport");
        }

        private static string Attr(XElement e, string name)
        {
            XAttribute a = e.Attributes().FirstOrDefault(x => string.Equals(x.Name.LocalName, name, StringComparison.OrdinalIgnoreCase));
            return a == null ? null : a.Value;
        }

        private static string ResolvePath(string path)
        {
            if (string.IsNullOrEmpty(path)) return null;
            var candidates = new List<string> { path };
            string unix = path.Replace('\\', Path.DirectorySeparatorChar);
            if (unix != path) candidates.Add(unix);
            string baseDir = AppDomain.CurrentDomain.BaseDirectory;
            foreach (string p in candidates.ToArray())
                if (!Path.IsPathRooted(p)) candidates.Add(Path.Combine(baseDir, p));
            return candidates.FirstOrDefault(File.Exists);
        }

        private sealed class StiVariable
        {
            public string Name;
            public string Caption;
            public object Value;
            public bool Declared;
        }
    }
}
