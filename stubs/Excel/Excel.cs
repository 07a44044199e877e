// Stand-in for Excel's automation objects (Microsoft.Office.Interop.Excel), Excel being a host program that
// is not to be had here. It keeps the cells, merges and formats it is given in a workbook of the served
// EPPlus package, which writes them to the .xlsx file the program saves to.
using System;
using System.Drawing;
using System.IO;
using OfficeOpenXml;
using OfficeOpenXml.Style;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlHAlign { xlHAlignCenter = -4108, xlHAlignLeft = -4131, xlHAlignRight = -4152 }
    public enum XlVAlign { xlVAlignBottom = -4107, xlVAlignCenter = -4108, xlVAlignTop = -4160 }
    public enum XlBordersIndex { xlEdgeLeft = 7, xlEdgeTop = 8, xlEdgeBottom = 9, xlEdgeRight = 10 }
    public enum XlLineStyle { xlContinuous = 1 }
    public enum XlBorderWeight { xlThin = 2, xlMedium = -4138, xlThick = 4 }

    public class Application
    {
        public Application() { Workbooks = new Workbooks(); }
        public Workbooks Workbooks { get; }
        /// <summary>
        /// Visible and DisplayAlerts are only stored. No window or prompt is shown here, whatever
        /// they hold.
        /// </summary>
        public bool Visible { get; set; }
        public bool DisplayAlerts { get; set; } = true;
        public void Quit() { foreach (var b in Workbooks.Open) b.Close(); Workbooks.Open.Clear(); }
    }

    public class Workbooks
    {
        internal readonly System.Collections.Generic.List<Workbook> Open = new System.Collections.Generic.List<Workbook>();
        /// <summary>
        /// The Template argument is ignored, unlike Excel, which bases the new workbook on the
        /// template given.
        /// </summary>
        public Workbook Add(object Template = null) { var b = new Workbook(); Open.Add(b); return b; }
    }

    public class Workbook
    {
        internal readonly ExcelPackage Package = new ExcelPackage();
        public Workbook() { Sheets = new Sheets(this); Package.Workbook.Worksheets.Add("Hoja1"); }
        public Sheets Sheets { get; }
        /// <summary>
        /// All three arguments are ignored and nothing is saved, whereas Excel saves the workbook
        /// when SaveChanges is true.
        /// </summary>
        public void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null) { Package.Dispose(); }
    }

    public class Sheets
    {
        readonly Workbook book;
        internal Sheets(Workbook book) { this.book = book; }
        /// <summary>
        /// Only numeric indexes work here. A sheet name, which Excel also accepts, fails the
        /// conversion to a number and throws.
        /// </summary>
        public object this[object index] => new Worksheet(book, book.Package.Workbook.Worksheets[Convert.ToInt32(index)]);
    }

    public class Worksheet
    {
        readonly Workbook book;
        internal readonly ExcelWorksheet Sheet;
        internal Worksheet(Workbook book, ExcelWorksheet sheet) { this.book = book; Sheet = sheet; }

        public Range Cells => new Range(this, 1, 1, ExcelPackage.MaxRows, ExcelPackage.MaxColumns, false);
        public Range Rows => new Range(this, 1, 1, ExcelPackage.MaxRows, ExcelPackage.MaxColumns, true);
        public Range Range(object Cell1, object Cell2 = null)
        {
            var a = (Range)Cell1; var b = (Range)(Cell2 ?? Cell1);
            return new Range(this, Math.Min(a.Row1, b.Row1), Math.Min(a.Col1, b.Col1), Math.Max(a.Row2, b.Row2), Math.Max(a.Col2, b.Col2), false);
        }

        /// <summary>Saves the workbook of this sheet as an .xlsx file, replacing one that is there.</summary>
        public void SaveAs(string Filename)
        {
            if (File.Exists(Filename)) File.Delete(Filename);
            book.Package.SaveAs(new FileInfo(Filename));
        }
    }

    public class Range
    {
        readonly Worksheet ws;
        readonly bool byRows;
        internal readonly int Row1, Col1, Row2, Col2;

        internal Range(Worksheet ws, int row1, int col1, int row2, int col2, bool byRows)
        {
            this.ws = ws; Row1 = row1; Col1 = col1; Row2 = row2; Col2 = col2; this.byRows = byRows;
        }

        ExcelRange Cells => ws.Sheet.Cells[Row1, Col1, Row2, Col2];
        bool WholeColumns => Row1 == 1 && Row2 == ExcelPackage.MaxRows;
        bool WholeRows => Col1 == 1 && Col2 == ExcelPackage.MaxColumns;
        ExcelStyle Style => Cells.Style;

        /// <summary>Formats whole rows and columns as row and column styles, as Excel does, and other ranges cell by cell.</summary>
        internal void SetStyle(Action<ExcelStyle> set)
        {
            // The whole sheet's columns are formatted as far as the cells written so far reach.
            if (WholeColumns) for (int c = Col1, last = WholeRows ? ws.Sheet.Dimension?.End.Column ?? 1 : Col2; c <= last; c++) set(ws.Sheet.Column(c).Style);
            else if (WholeRows) for (int r = Row1; r <= Row2; r++) set(ws.Sheet.Row(r).Style);
            else set(Style);
        }

        /// <summary>Rows(n) of a row collection; otherwise the n-th cell of the range's first row.</summary>
        public object this[object index]
        {
            get => byRows ? new Range(ws, Row1 + Convert.ToInt32(index) - 1, Col1, Row1 + Convert.ToInt32(index) - 1, Col2, false) : this[1, index];
            set => ((Range)this[index]).Value = value;
        }

        public object this[object RowIndex, object ColumnIndex]
        {
            get { int r = Row1 + Convert.ToInt32(RowIndex) - 1, c = Col1 + Convert.ToInt32(ColumnIndex) - 1; return new Range(ws, r, c, r, c, false); }
            set => ((Range)this[RowIndex, ColumnIndex]).Value = value;
        }

        public object Value
        {
            // Only the top-left cell's value is returned. Excel gives a two-dimensional array for
            // a range of several cells.
            get => ws.Sheet.Cells[Row1, Col1].Value;
            set => Cells.Value = value is Range r ? r.Value : value;
        }

        public Range EntireColumn => new Range(ws, 1, Col1, ExcelPackage.MaxRows, Col2, false);
        public Interior Interior => new Interior(this);
        public Borders Borders => new Borders(this);
        public Font Font => new Font(this);

        public object NumberFormat
        {
            get => Style.Numberformat.Format;
            set => SetStyle(st => st.Numberformat.Format = Convert.ToString(value));
        }

        public object HorizontalAlignment
        {
            get => Style.HorizontalAlignment == ExcelHorizontalAlignment.Left ? XlHAlign.xlHAlignLeft : Style.HorizontalAlignment == ExcelHorizontalAlignment.Right ? XlHAlign.xlHAlignRight : XlHAlign.xlHAlignCenter;
            set
            {
                var a = (XlHAlign)Convert.ToInt32(value);
                SetStyle(st => st.HorizontalAlignment = a == XlHAlign.xlHAlignLeft ? ExcelHorizontalAlignment.Left : a == XlHAlign.xlHAlignRight ? ExcelHorizontalAlignment.Right : ExcelHorizontalAlignment.Center);
            }
        }

        public object VerticalAlignment
        {
            get => Style.VerticalAlignment == ExcelVerticalAlignment.Top ? XlVAlign.xlVAlignTop : Style.VerticalAlignment == ExcelVerticalAlignment.Bottom ? XlVAlign.xlVAlignBottom : XlVAlign.xlVAlignCenter;
            set
            {
                var a = (XlVAlign)Convert.ToInt32(value);
                SetStyle(st => st.VerticalAlignment = a == XlVAlign.xlVAlignTop ? ExcelVerticalAlignment.Top : a == XlVAlign.xlVAlignBottom ? ExcelVerticalAlignment.Bottom : ExcelVerticalAlignment.Center);
            }
        }

        public object RowHeight
        {
            get => ws.Sheet.Row(Row1).Height;
            set { for (int r = Row1; r <= Row2; r++) ws.Sheet.Row(r).Height = Convert.ToDouble(value); }
        }

        public object ColumnWidth
        {
            get => ws.Sheet.Column(Col1).Width;
            set { for (int c = Col1; c <= Col2; c++) ws.Sheet.Column(c).Width = Convert.ToDouble(value); }
        }

        /// <summary>
        /// Across is ignored, so the range is always merged into one block. Excel merges each row
        /// separately when Across is true.
        /// </summary>
        public object Merge(object Across = null) { Cells.Merge = true; return true; }

        /// <summary>
        /// Only column widths are fitted, and only up to the cells written so far. Excel's AutoFit
        /// on rows fits their heights instead.
        /// </summary>
        public object AutoFit()
        {
            var used = ws.Sheet.Dimension;
            if (used != null) ws.Sheet.Cells[Math.Max(Row1, 1), Col1, Math.Min(Row2, used.End.Row), Math.Min(Col2, used.End.Column)].AutoFitColumns();
            return true;
        }

        internal static Color FromOle(object rgb) { int v = Convert.ToInt32(rgb); return Color.FromArgb(v & 0xFF, (v >> 8) & 0xFF, (v >> 16) & 0xFF); }
    }

    public class Interior
    {
        readonly Range range;
        internal Interior(Range range) { this.range = range; }
        public object Color
        {
            // The getter always gives null, whereas Excel returns the range's current colour.
            // Font.Bold and the border getters behave the same way.
            get => null;
            set => range.SetStyle(st => { st.Fill.PatternType = ExcelFillStyle.Solid; st.Fill.BackgroundColor.SetColor(Range.FromOle(value)); });
        }
    }

    public class Font
    {
        readonly Range range;
        internal Font(Range range) { this.range = range; }
        public object Bold { get => null; set => range.SetStyle(st => st.Font.Bold = Convert.ToBoolean(value)); }
    }

    public class Borders
    {
        readonly Range range;
        internal Borders(Range range) { this.range = range; }
        public Border this[XlBordersIndex Index] => new Border(range, Index);
        public object Color
        {
            get => null;
            set { foreach (XlBordersIndex i in Enum.GetValues(typeof(XlBordersIndex))) this[i].Color = value; }
        }
    }

    public class Border
    {
        readonly Range range;
        readonly XlBordersIndex index;
        internal Border(Range range, XlBordersIndex index) { this.range = range; this.index = index; }

        ExcelBorderItem Item(ExcelStyle st) =>
            index == XlBordersIndex.xlEdgeLeft ? st.Border.Left : index == XlBordersIndex.xlEdgeTop ? st.Border.Top :
            index == XlBordersIndex.xlEdgeRight ? st.Border.Right : st.Border.Bottom;

        void Set(Action<ExcelBorderItem> set) => range.SetStyle(st => { var b = Item(st); if (b.Style == ExcelBorderStyle.None) b.Style = ExcelBorderStyle.Thin; set(b); });

        /// <summary>
        /// The value given is ignored. The edge only gets a thin line if it has none, whereas
        /// Excel's xlLineStyleNone would remove the border.
        /// </summary>
        public object LineStyle { get => null; set => Set(b => { }); }

        public object Weight
        {
            get => null;
            set
            {
                var w = (XlBorderWeight)Convert.ToInt32(value);
                Set(b => b.Style = w == XlBorderWeight.xlMedium ? ExcelBorderStyle.Medium : w == XlBorderWeight.xlThick ? ExcelBorderStyle.Thick : ExcelBorderStyle.Thin);
            }
        }

        public object Color { get => null; set => Set(b => b.Color.SetColor(Range.FromOle(value))); }
    }
}
