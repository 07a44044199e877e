// Stand-in for the Windows Forms chart control (System.Windows.Forms.DataVisualization.Charting): Mono ships
// that assembly with its members unimplemented (they throw NotImplementedException). Only what the program's
// cable graph (FGraficaCable_NL) sets and reads: chart areas with their axes, series of points, legend and
// title. It keeps the points and draws each series as a line over the axes' range.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public enum SeriesChartType { Point, Line, Spline }
    public enum ChartValueType { Auto, Double }
    public enum Docking { Top, Right, Bottom, Left }
    public enum ChartElementType { Nothing, PlottingArea }

    public class LabelStyle { public Color ForeColor { get; set; } = Color.Black; }
    public class Grid { public Color LineColor { get; set; } = Color.Gray; }
    public class TickMark { public Color LineColor { get; set; } = Color.Black; }
    public class AxisScaleBreakStyle { public Color LineColor { get; set; } }
    public class SmartLabelStyle { public bool IsMarkerOverlappingAllowed { get; set; } }

    public class Axis
    {
        internal float Pixel0, PixelSpan;   // where Minimum and the whole range fall on screen, from the last drawing
        internal double Min, Max;
        public double Interval { get; set; }
        public double Minimum { get; set; } = double.NaN;
        public double Maximum { get; set; } = double.NaN;
        public string Title { get; set; } = "";
        public Font TitleFont { get; set; }
        public Color TitleForeColor { get; set; } = Color.Black;
        public Color LineColor { get; set; } = Color.Black;
        public LabelStyle LabelStyle { get; } = new LabelStyle();
        public Grid MajorGrid { get; } = new Grid();
        public Grid MinorGrid { get; } = new Grid();
        public TickMark MajorTickMark { get; } = new TickMark();
        public TickMark MinorTickMark { get; } = new TickMark();
        public AxisScaleBreakStyle ScaleBreakStyle { get; } = new AxisScaleBreakStyle();
        public double PixelPositionToValue(double position) => PixelSpan == 0 ? Min : Min + (position - Pixel0) / PixelSpan * (Max - Min);
        internal float ValueToPixel(double value) => (float)(Pixel0 + (Max == Min ? 0 : (value - Min) / (Max - Min) * PixelSpan));
    }

    public class ChartArea
    {
        public string Name { get; set; }
        public Color BackColor { get; set; } = Color.White;
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
        public Axis AxisX2 { get; } = new Axis();
        public Axis AxisY2 { get; } = new Axis();
    }

    public class DataPoint
    {
        public DataPoint() { }
        public DataPoint(double xValue, double yValue) { XValue = xValue; YValues = new[] { yValue }; }
        public double XValue { get; set; }
        public double[] YValues { get; set; } = new double[1];
    }

    public class DataPointCollection : Collection<DataPoint>
    {
        public int AddXY(double xValue, double yValue) { Add(new DataPoint(xValue, yValue)); return Count - 1; }
    }

    public class Series
    {
        public string Name { get; set; }
        public string ChartArea { get; set; }
        public string Legend { get; set; }
        public string LegendText { get; set; } = "";
        public string LegendToolTip { get; set; }
        /// <summary>
        /// Defaults to Point here, where the library's Series defaults to Column. OnPaint joins
        /// every series of two or more points with straight lines whatever ChartType says, and
        /// draws nothing for a one-point series; the library draws markers for Point and curves for
        /// Spline.
        /// </summary>
        public SeriesChartType ChartType { get; set; } = SeriesChartType.Point;
        public ChartValueType XValueType { get; set; }
        public Color Color { get; set; } = Color.Blue;
        public int BorderWidth { get; set; } = 1;
        public SmartLabelStyle SmartLabelStyle { get; } = new SmartLabelStyle();
        public DataPointCollection Points { get; } = new DataPointCollection();
    }

    public class Legend
    {
        public string Name { get; set; }
        public Color BackColor { get; set; } = Color.White;
        public string DockedToChartArea { get; set; }
        public Docking Docking { get; set; } = Docking.Right;
    }

    public class Title
    {
        public string Name { get; set; }
        public string Text { get; set; } = "";
        public Font Font { get; set; }
        public Color ForeColor { get; set; } = Color.Black;
    }

    public class HitTestResult
    {
        public ChartElementType ChartElementType { get; internal set; }
        public ChartArea ChartArea { get; internal set; }
    }

    public class Chart : Control, ISupportInitialize
    {
        public Collection<ChartArea> ChartAreas { get; } = new Collection<ChartArea>();
        public Collection<Series> Series { get; } = new Collection<Series>();
        public Collection<Legend> Legends { get; } = new Collection<Legend>();
        public Collection<Title> Titles { get; } = new Collection<Title>();
        public Color BackSecondaryColor { get; set; }
        private Rectangle area;

        public Chart() { DoubleBuffered = true; }
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        /// <summary>
        /// Ignores ignoreTransparent and requestedElements, tests only the first chart area's plot
        /// rectangle from the last paint, and returns a single result; the library hit-tests every
        /// element and chart area.
        /// </summary>
        public HitTestResult[] HitTest(int x, int y, bool ignoreTransparent, params ChartElementType[] requestedElements)
        {
            bool dentro = ChartAreas.Count > 0 && area.Contains(x, y);
            return new[] { new HitTestResult { ChartElementType = dentro ? ChartElementType.PlottingArea : ChartElementType.Nothing, ChartArea = dentro ? ChartAreas[0] : null } };
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.Clear(BackColor);
            int arriba = 0, izquierda = 0;
            foreach (var t in Titles)
            {
                var f = t.Font ?? Font;
                using (var b = new SolidBrush(t.ForeColor)) g.DrawString(t.Text, f, b, (Width - g.MeasureString(t.Text, f).Width) / 2, arriba);
                arriba += f.Height + 4;
            }
            if (Legends.Count > 0)
            {
                int y = arriba;
                foreach (var s in Series)
                {
                    // Draws LegendText as set, so a series with the default empty text gets a
                    // blank entry, where the library shows the series name. Docking and
                    // DockedToChartArea are ignored: the legend always sits at the left.
                    using (var b = new SolidBrush(s.Color)) { g.FillRectangle(b, 4, y + 4, 10, 6); g.DrawString(s.LegendText, Font, b, 16, y); }
                    izquierda = Math.Max(izquierda, 20 + (int)g.MeasureString(s.LegendText, Font).Width);
                    y += Font.Height + 2;
                }
            }
            if (ChartAreas.Count == 0) return;
            var zona = ChartAreas[0];
            area = new Rectangle(izquierda + 50, arriba + 10, Math.Max(1, Width - izquierda - 70), Math.Max(1, Height - arriba - 50));
            using (var b = new SolidBrush(zona.BackColor)) g.FillRectangle(b, area);
            var puntos = Series.SelectMany(s => s.Points).ToList();
            Rango(zona.AxisX, puntos.Select(p => p.XValue), area.Left, area.Width);
            Rango(zona.AxisY, puntos.Select(p => p.YValues[0]), area.Bottom, -area.Height);
            using (var p = new Pen(zona.AxisX.LineColor)) { g.DrawLine(p, area.Left, area.Bottom, area.Right, area.Bottom); g.DrawLine(p, area.Left, area.Top, area.Left, area.Bottom); }
            Etiquetas(g, zona.AxisX, true);
            Etiquetas(g, zona.AxisY, false);
            foreach (var s in Series.Where(s => s.Points.Count > 1))
                using (var p = new Pen(s.Color, s.BorderWidth))
                    g.DrawLines(p, s.Points.Select(d => new PointF(zona.AxisX.ValueToPixel(d.XValue), zona.AxisY.ValueToPixel(d.YValues[0]))).ToArray());
        }

        private static void Rango(Axis eje, System.Collections.Generic.IEnumerable<double> valores, float pixel0, float pixeles)
        {
            var lista = valores.ToList();
            eje.Min = !double.IsNaN(eje.Minimum) ? eje.Minimum : lista.Count > 0 ? Math.Min(0, lista.Min()) : 0;
            eje.Max = !double.IsNaN(eje.Maximum) ? eje.Maximum : lista.Count > 0 ? lista.Max() : 1;
            if (eje.Max <= eje.Min) eje.Max = eje.Min + 1;
            eje.Pixel0 = pixel0; eje.PixelSpan = pixeles;
        }

        private void Etiquetas(Graphics g, Axis eje, bool horizontal)
        {
            double paso = eje.Interval > 0 ? eje.Interval : (eje.Max - eje.Min) / 5;
            using (var b = new SolidBrush(eje.LabelStyle.ForeColor))
            {
                for (double v = eje.Min; v <= eje.Max + paso / 1000; v += paso)
                {
                    float pos = eje.ValueToPixel(v);
                    if (horizontal) g.DrawString(v.ToString("0.##"), Font, b, pos - 10, area.Bottom + 2);
                    else g.DrawString(v.ToString("0.##"), Font, b, area.Left - 48, pos - 6);
                }
                using (var t = new SolidBrush(eje.TitleForeColor))
                    if (horizontal) g.DrawString(eje.Title, eje.TitleFont ?? Font, t, area.Left + area.Width / 2f, area.Bottom + 18);
                    else g.DrawString(eje.Title, eje.TitleFont ?? Font, t, area.Left - 48, area.Top - 14);
            }
        }
    }
}
