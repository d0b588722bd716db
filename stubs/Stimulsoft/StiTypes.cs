// Stand-in for the report engine's small types (Stimulsoft.Report): the GotoComp event data, the
// globalization setting, the sub-report collection, and the plain page content the stand-in
// StiReport renders.

using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Globalization;

namespace Stimulsoft.Report
{
    /// <summary>Data of the GotoComp event: the value the user clicked in the preview.</summary>
    public class StiGotoCompEventArgs : EventArgs
    {
        public StiGotoCompEventArgs(string componentName, string text)
        {
            ComponentName = componentName;
            Text = text;
        }

        /// <summary>Variable name, or table name and row number ("dsVoucher[3]").</summary>
        public string ComponentName { get; private set; }

        public string Text { get; private set; }
    }

    /// <summary>Culture used to format numbers and dates on the page.</summary>
    public class StiGlobalizationManager
    {
        public StiGlobalizationManager()
        {
            Culture = CultureInfo.CurrentCulture;
        }

        public CultureInfo Culture { get; set; }
    }

    public class StiReportsCollection : Collection<StiReport>
    {
    }

    internal enum StiBlockKind
    {
        Title,
        Note,
        Heading,
        Field,
        Image,
        Table,
        PageBreak
    }

    /// <summary>One piece of rendered content, laid out on pages by StiLayout.</summary>
    internal sealed class StiBlock
    {
        public StiBlock(StiBlockKind kind)
        {
            Kind = kind;
            Rows = new List<string[]>();
        }

        public StiBlockKind Kind { get; private set; }
        public string Name { get; set; }
        public string Text { get; set; }
        public string Value { get; set; }
        public Image Image { get; set; }
        public string[] Columns { get; set; }
        public List<string[]> Rows { get; private set; }
    }

    internal static class StiFormat
    {
        public static string Value(object value, CultureInfo culture)
        {
            if (value == null || value is DBNull) return "";
            if (value is DateTime)
            {
                var d = (DateTime)value;
                return d.TimeOfDay == TimeSpan.Zero ? d.ToString("d", culture) : d.ToString("g", culture);
            }
            if (value is byte[]) return "[binary, " + ((byte[])value).Length + " bytes]";
            if (value is Image)
            {
                var img = (Image)value;
                return "[image " + img.Width + "x" + img.Height + "]";
            }
            var f = value as IFormattable;
            return f != null ? f.ToString(null, culture) : value.ToString();
        }
    }
}
