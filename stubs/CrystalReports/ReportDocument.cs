// Stand-in for the report engine's document classes (CrystalDecisions.CrystalReports.Engine), which are
// not to be had here. A report keeps the formula fields and text objects its class defines, the texts the
// program sets on them and the data source it is given, so that what a report shows can be read back;
// CrystalReportViewer shows it plainly and PrintToPrinter prints the same text through System.Drawing.Printing.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Text;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        readonly Dictionary<string, ReportDocument> subreports = new Dictionary<string, ReportDocument>(StringComparer.OrdinalIgnoreCase);

        public ReportDocument() : this(new string[0], new string[0]) { }

        /// <summary>A report class names its formula fields and text objects, as its layout file would.</summary>
        public ReportDocument(string[] formulaFields, string[] textObjects)
        {
            DataDefinition = new DataDefinition(formulaFields);
            ReportDefinition = new ReportDefinition(textObjects);
        }

        public DataDefinition DataDefinition { get; }
        public ReportDefinition ReportDefinition { get; }
        public PrintOptions PrintOptions { get; } = new PrintOptions();
        public SummaryInfo SummaryInfo { get; } = new SummaryInfo();
        /// <summary>The data set (or table) last given to SetDataSource.</summary>
        public object DataSource { get; private set; }

        public void SetDataSource(object dataSource) { DataSource = dataSource; }

        protected void AddSubreport(string name, ReportDocument subreport) { subreports[name] = subreport; }

        public ReportDocument OpenSubreport(string subreportName)
        {
            if (!subreports.TryGetValue(subreportName, out var sub))
                throw new ArgumentException("The report has no subreport named " + subreportName);
            return sub;
        }

        public IEnumerable<ReportDocument> Subreports => subreports.Values;

        public IEnumerable<DataTable> Tables =>
            DataSource is DataSet ds ? ds.Tables.Cast<DataTable>() :
            DataSource is DataTable dt ? new[] { dt } : Enumerable.Empty<DataTable>();

        /// <summary>
        /// Only the data source is dropped here; in Crystal Reports, Close unloads the report
        /// itself.
        /// </summary>
        public void Close() { DataSource = null; }

        /// <summary>The report's text: title, formula values, text objects and every table's rows.</summary>
        public string ToText(bool withTables = true)
        {
            var sb = new StringBuilder();
            if (!string.IsNullOrEmpty(SummaryInfo.ReportTitle)) sb.AppendLine(SummaryInfo.ReportTitle).AppendLine();
            AppendFields(sb);
            foreach (var t in withTables ? Tables : Enumerable.Empty<DataTable>())
            {
                sb.AppendLine().AppendLine(t.TableName);
                sb.AppendLine(string.Join("\t", t.Columns.Cast<DataColumn>().Select(c => c.ColumnName)));
                foreach (DataRow r in t.Rows)
                    if (r.RowState != DataRowState.Deleted) sb.AppendLine(string.Join("\t", r.ItemArray.Select(v => Convert.ToString(v))));
            }
            return sb.ToString();
        }

        void AppendFields(StringBuilder sb)
        {
            foreach (var f in DataDefinition.FormulaFields)
                if (f.Text != null) sb.AppendLine(f.Name + ": " + f.Value);
            foreach (var o in ReportDefinition.ReportObjects.OfType<TextObject>())
                if (o.Text != null) sb.AppendLine(o.Text);
            foreach (var s in Subreports) s.AppendFields(sb);
        }

        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            // The report's plain text is printed line by line in an 8-point monospace font, not as
            // the laid-out pages that Crystal Reports prints.
            var lines = ToText().Replace("\r", "").Split('\n');
            int next = 0, page = 0;
            using (var doc = new PrintDocument())
            {
                doc.DocumentName = SummaryInfo.ReportTitle ?? "";
                if (!string.IsNullOrEmpty(PrintOptions.PrinterName)) doc.PrinterSettings.PrinterName = PrintOptions.PrinterName;
                doc.PrinterSettings.Copies = (short)Math.Max(1, nCopies);
                doc.PrinterSettings.Collate = collated;
                using (var font = new Font(FontFamily.GenericMonospace, 8))
                {
                    doc.BeginPrint += (s, e) => { next = 0; page = 0; };
                    doc.PrintPage += (s, e) =>
                    {
                        page++;
                        float y = e.MarginBounds.Top, h = font.GetHeight(e.Graphics);
                        while (next < lines.Length && y + h <= e.MarginBounds.Bottom)
                        {
                            // Pages outside startPageN..endPageN (0 = all) are laid out but not drawn.
                            if (startPageN == 0 || (page >= startPageN && (endPageN == 0 || page <= endPageN)))
                                e.Graphics.DrawString(lines[next], font, Brushes.Black, e.MarginBounds.Left, y);
                            next++; y += h;
                        }
                        // Pages before startPageN still reach the printer, as blank sheets.
                        // Crystal Reports sends only the pages asked for.
                        e.HasMorePages = next < lines.Length && (endPageN == 0 || page < endPageN);
                    };
                    doc.Print();
                }
            }
        }
    }

    public class DataDefinition
    {
        internal DataDefinition(string[] names) { FormulaFields = new FormulaFieldDefinitions(names); }
        public FormulaFieldDefinitions FormulaFields { get; }
    }

    public class FormulaFieldDefinitions : IEnumerable<FormulaFieldDefinition>
    {
        readonly List<FormulaFieldDefinition> fields;
        internal FormulaFieldDefinitions(string[] names) { fields = names.Select(n => new FormulaFieldDefinition(n)).ToList(); }

        public FormulaFieldDefinition this[string fieldName] =>
            fields.FirstOrDefault(f => string.Equals(f.Name, fieldName, StringComparison.OrdinalIgnoreCase))
            ?? throw new IndexOutOfRangeException("Invalid field name: " + fieldName);

        public IEnumerator<FormulaFieldDefinition> GetEnumerator() => fields.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class FormulaFieldDefinition
    {
        internal FormulaFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        /// <summary>The formula text.</summary>
        public string Text { get; set; }
        /// <summary>The formula's value, for formulas made of quoted texts, numbers and Chr(n) joined with +.</summary>
        public string Value => Formula.Evaluate(Text);
    }

    public class ReportDefinition
    {
        internal ReportDefinition(string[] textObjects) { ReportObjects = new ReportObjects(textObjects); }
        public ReportObjects ReportObjects { get; }
    }

    public class ReportObjects : IEnumerable<ReportObject>
    {
        readonly List<ReportObject> objects;
        internal ReportObjects(string[] names) { objects = names.Select(n => (ReportObject)new TextObject(n)).ToList(); }

        public ReportObject this[string name] =>
            objects.FirstOrDefault(o => string.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase))
            ?? throw new IndexOutOfRangeException("Invalid object name: " + name);

        public IEnumerator<ReportObject> GetEnumerator() => objects.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public abstract class ReportObject
    {
        protected ReportObject(string name) { Name = name; }
        public string Name { get; }
    }

    public class TextObject : ReportObject
    {
        internal TextObject(string name) : base(name) { }
        public string Text { get; set; }
    }

    public class PrintOptions
    {
        public string PrinterName { get; set; }
    }

    public class SummaryInfo
    {
        public string ReportTitle { get; set; }
    }

    static class Formula
    {
        // 'text' (with '' for a quote), "text", numbers and Chr(n), joined with +; anything else is left as written.
        internal static string Evaluate(string formula)
        {
            if (formula == null) return null;
            var sb = new StringBuilder();
            int i = 0, n = formula.Length;
            while (i < n)
            {
                char c = formula[i];
                if (char.IsWhiteSpace(c) || c == '+') { i++; continue; }
                if (c == '\'' || c == '"')
                {
                    i++;
                    while (i < n && !(formula[i] == c && (i + 1 >= n || formula[i + 1] != c))) { if (formula[i] == c) i++; sb.Append(formula[i++]); }
                    if (i >= n) return formula;
                    i++;
                }
                else if (string.Compare(formula, i, "Chr(", 0, 4, StringComparison.OrdinalIgnoreCase) == 0)
                {
                    int close = formula.IndexOf(')', i);
                    if (close < 0 || !int.TryParse(formula.Substring(i + 4, close - i - 4).Trim(), out int code)) return formula;
                    // Crystal's Chr(13) gives a carriage return, but here it adds nothing to the
                    // result.
                    if (code != 13) sb.Append((char)code);   // Chr(10) + Chr(13) is one line break
                    i = close + 1;
                }
                else
                {
                    int start = i;
                    while (i < n && (char.IsDigit(formula[i]) || formula[i] == '.' || formula[i] == '-')) i++;
                    // A formula with anything else, such as field references or functions other
                    // than Chr, comes back as its own text. The report engine would evaluate it.
                    if (i == start) return formula;
                    sb.Append(formula, start, i - start);
                }
            }
            return sb.ToString();
        }
    }
}
