// Stand-in for the CAD drawing control (the native OCX behind VECAD_OCXLib._DVecad, hosted by
// AxVECAD_OCXLib.AxVecad). A CAD system is not rebuilt here: this plain control keeps what the program
// gives it (entities with their handles, points, layers, linetypes, blocks, texts, colours, the view and
// the selection) so that what the program reads back is what it wrote, paints lines and texts plainly,
// saves the drawing as text (Drawing.cs), and raises the events the program's mouse handling waits for.
// Members of _DVecad that the program never calls throw NotSupportedException.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using VECAD_OCXLib;
using ComTypes = System.Runtime.InteropServices.ComTypes;

namespace VeCADStandIn
{
    [Guid("fbeb757f-da29-412d-a107-a29ba6d8d554")]
    public partial class Vecad : Control, ComTypes.IConnectionPointContainer, ComTypes.IConnectionPoint
    {
        // Entity types, as the program tells them apart (EntityGetType).
        public const int Point = 1, Line = 2, Polyline = 3, Arc = 4, Insert = 6, Hatch = 7, MText = 19;
        public new const int Text = 5;

        private readonly Drawing dwg = new Drawing();
        private readonly List<double[]> vertices = new List<double[]>();
        private readonly List<int> selection = new List<int>();
        private readonly List<int> edges = new List<int>();
        private readonly Dictionary<int, _DVecadEvents> sinks = new Dictionary<int, _DVecadEvents>();
        private readonly Dictionary<int, int> colors = new Dictionary<int, int>();
        private readonly Dictionary<int, int> parameters = new Dictionary<int, int>();
        private int nextCookie = 1, returnInt, command, snap, registration;
        private double viewX, viewY, viewScale = 1, distScale = 1;
        private Point mouse, dragFrom;
        private bool dragging;
        private readonly List<double[]> commandPoints = new List<double[]>();

        public Vecad()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.Selectable, true);
            colors[0] = ColorTranslator.ToWin32(Color.White);
        }

        /// <summary>The drawing kept by the control (for reading back and saving).</summary>
        public Drawing Dibujo => dwg;

        // ---------------------------------------------------------------- connection point

        void ComTypes.IConnectionPointContainer.EnumConnectionPoints(out ComTypes.IEnumConnectionPoints ppEnum) => throw new NotSupportedException();

        void ComTypes.IConnectionPointContainer.FindConnectionPoint(ref Guid riid, out ComTypes.IConnectionPoint ppCP)
        {
            if (riid != typeof(_DVecadEvents).GUID) throw new COMException("No such connection point", unchecked((int)0x80040200));
            ppCP = this;
        }

        void ComTypes.IConnectionPoint.GetConnectionInterface(out Guid pIID) => pIID = typeof(_DVecadEvents).GUID;

        void ComTypes.IConnectionPoint.GetConnectionPointContainer(out ComTypes.IConnectionPointContainer ppCPC) => ppCPC = this;

        void ComTypes.IConnectionPoint.Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = nextCookie++;
            // A sink that is not a _DVecadEvents makes this cast throw InvalidCastException, which
            // COM callers see as E_NOINTERFACE, whereas the COM connection-point contract has
            // Advise answer CONNECT_E_CANNOTCONNECT and hand back no cookie. In this stub,
            // nextCookie has already moved on by then.
            sinks[pdwCookie] = (_DVecadEvents)pUnkSink;
        }

        /// <summary>
        /// An unknown cookie is ignored here without error, whereas the COM connection-point
        /// contract has Unadvise fail with CONNECT_E_NOCONNECTION for a cookie it never handed out.
        /// </summary>
        void ComTypes.IConnectionPoint.Unadvise(int dwCookie) => sinks.Remove(dwCookie);

        void ComTypes.IConnectionPoint.EnumConnections(out ComTypes.IEnumConnections ppEnum) => throw new NotSupportedException();

        /// <summary>Raises an event on every sink; true when a handler answered SetReturnInt(1) (default refused).</summary>
        private bool Raise(Action<_DVecadEvents> raise)
        {
            returnInt = 0;
            foreach (var sink in sinks.Values.ToList()) raise(sink);
            return returnInt == 1;
        }

        // ---------------------------------------------------------------- view

        private double ToDwgX(int x) => viewX + (x - ClientSize.Width / 2.0) * viewScale;
        private double ToDwgY(int y) => viewY - (y - ClientSize.Height / 2.0) * viewScale;
        private PointF ToWin(double x, double y) => new PointF((float)((x - viewX) / viewScale + ClientSize.Width / 2.0), (float)(ClientSize.Height / 2.0 - (y - viewY) / viewScale));

        private void SetView(double cx, double cy, double scale)
        {
            if (double.IsNaN(scale) || double.IsInfinity(scale) || scale <= 0) return;
            viewX = cx; viewY = cy; viewScale = scale;
            Invalidate();
            double w = Math.Max(ClientSize.Width, 1) * scale / 2, h = Math.Max(ClientSize.Height, 1) * scale / 2;
            Raise(s => s.View(scale, cx - w, cy - h, cx + w, cy + h));
        }

        public void ViewRect(double left, double bottom, double right, double top)
        {
            double sx = Math.Abs(right - left) / Math.Max(ClientSize.Width, 1), sy = Math.Abs(top - bottom) / Math.Max(ClientSize.Height, 1);
            SetView((left + right) / 2, (bottom + top) / 2, Math.Max(sx, sy) > 0 ? Math.Max(sx, sy) : viewScale);
        }

        private void ZoomExtents()
        {
            var box = dwg.Extents(dwg.ModelEntities().Where(e => e.Visible));
            if (box == null) return;
            ViewRect(box[0] - (box[2] - box[0]) * 0.05, box[1], box[2] + (box[2] - box[0]) * 0.05, box[3] + (box[3] - box[1]) * 0.1);
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            SetView(viewX, viewY, viewScale);
        }

        public int Execute(int command)
        {
            switch (command)
            {
                case 102: ZoomExtents(); break;
                case 103: SetView(viewX, viewY, viewScale / 2); break;
                case 104: SetView(viewX, viewY, viewScale * 2); break;
                case 106: case 107: case 952: this.command = command; commandPoints.Clear(); break;
                case 911: this.command = 0; commandPoints.Clear(); break;
                case 912: Invalidate(); break;
                default:
                    if (command >= 401 && command <= 410) { snap = command; break; }
                    return 0;
            }
            return 1;
        }

        public void Regen() => Invalidate();

        public void SetReturnInt(int value) => returnInt = value;

        public double GetDistScale() => distScale;

        public void PutDistScale(double scale) => distScale = scale;

        public void Registration(int regCode) => registration = regCode;

        public int SetParam(int param, int value)
        {
            parameters.TryGetValue(param, out int old);
            parameters[param] = value;
            return old;
        }

        public int SetColor(int iColor, int colorRGB)
        {
            colors.TryGetValue(iColor, out int old);
            colors[iColor] = colorRGB;
            if (iColor == 0) Invalidate();
            return old;
        }

        public int GetColor(int iColor) => colors.TryGetValue(iColor, out int c) ? c : ColorTranslator.ToWin32(Palette(iColor));

        // ---------------------------------------------------------------- mouse

        private static int Button(MouseButtons b) => b == MouseButtons.Left ? 1 : b == MouseButtons.Right ? 2 : b == MouseButtons.Middle ? 4 : 0;

        private static int Flags() => ((ModifierKeys & Keys.Shift) != 0 ? 1 : 0) | ((ModifierKeys & Keys.Control) != 0 ? 2 : 0) | ((ModifierKeys & Keys.Alt) != 0 ? 4 : 0);

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            mouse = e.Location;
            var at = Snap(e.X, e.Y);
            double x = at[0], y = at[1];
            // A handler answering SetReturnInt(1) refuses the default picking and panning; a command the
            // program started (zoom window or real time, distance) still takes its clicks.
            bool refused = Raise(s => s.MouseDown(Button(e.Button), Flags(), e.X, e.Y, x, y));
            if (e.Button == MouseButtons.Right) { command = 0; commandPoints.Clear(); return; }
            if ((e.Button == MouseButtons.Middle && !refused) || (e.Button == MouseButtons.Left && command == 107)) { dragging = true; dragFrom = e.Location; return; }
            if (e.Button != MouseButtons.Left) return;
            if (command == 106 || command == 952)
            {
                commandPoints.Add(new[] { x, y });
                if (commandPoints.Count < 2) return;
                double[] a = commandPoints[0], b = commandPoints[1];
                double d = Math.Sqrt((b[0] - a[0]) * (b[0] - a[0]) + (b[1] - a[1]) * (b[1] - a[1]));
                if (command == 106) ViewRect(Math.Min(a[0], b[0]), Math.Min(a[1], b[1]), Math.Max(a[0], b[0]), Math.Max(a[1], b[1]));
                else Raise(s => s.Distance(a[0], a[1], b[0], b[1], d * distScale));
                // The measured distance is shown to the user, times the distance scale as the Distance handlers leave it.
                if (command == 952) MessageBox.Show(this, (d * distScale).ToString("0.00"), "Distancia");
                command = 0; commandPoints.Clear();
                return;
            }
            int hEnt = refused ? 0 : GetEntityByCursor();
            if (hEnt != 0) { SelectEntity(hEnt, 1); Raise(s => s.EntSelect(hEnt, 1)); }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (dragging && command == 107)
            {
                SetView(viewX, viewY, viewScale * Math.Pow(1.01, e.Y - dragFrom.Y));
                dragFrom = e.Location;
            }
            else if (dragging)
            {
                SetView(viewX - (e.X - dragFrom.X) * viewScale, viewY + (e.Y - dragFrom.Y) * viewScale, viewScale);
                dragFrom = e.Location;
            }
            mouse = e.Location;
            var at = Snap(e.X, e.Y);
            Raise(s => s.MouseMove(Button(e.Button), Flags(), e.X, e.Y, at[0], at[1]));
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            dragging = false;
            mouse = e.Location;
            var at = Snap(e.X, e.Y);
            Raise(s => s.MouseUp(Button(e.Button), Flags(), e.X, e.Y, at[0], at[1]));
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            mouse = e.Location;
            var at = Snap(e.X, e.Y);
            Raise(s => s.MouseDblClk(Button(e.Button), Flags(), e.X, e.Y, at[0], at[1]));
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (Raise(s => s.MouseWheel(Flags(), e.Delta, e.X, e.Y))) return;
            double x = ToDwgX(e.X), y = ToDwgY(e.Y), f = e.Delta > 0 ? 0.8 : 1.25;
            SetView(x + (viewX - x) * f, y + (viewY - y) * f, viewScale * f);
        }

        /// <summary>The visible entity nearest the last mouse position, within 5 pixels; 0 when none.</summary>
        public int GetEntityByCursor()
        {
            double x = ToDwgX(mouse.X), y = ToDwgY(mouse.Y), best = 5 * viewScale;
            int found = 0;
            foreach (var e in dwg.ModelEntities().Where(e => e.Visible).Reverse())
            {
                double d = dwg.Distance(e, x, y);
                if (d < best) { best = d; found = e.Handle; }
            }
            return found;
        }

        // ---------------------------------------------------------------- painting

        private static Color Palette(int i)
        {
            switch (i)
            {
                case 1: return Color.Red;
                case 2: return Color.Yellow;
                case 3: return Color.Lime;
                case 4: return Color.Cyan;
                case 5: return Color.Blue;
                case 6: return Color.Magenta;
                case 8: return Color.Gray;
                case 9: return Color.LightGray;
                case 247: return Color.White;
                case 248: return Color.Black;
                default:
                    if (i >= 249 && i <= 255) { int g = (i - 249) * 40; return Color.FromArgb(g, g, g); }
                    return Color.FromArgb(255, (i * 53) % 256, (i * 97) % 256, (i * 151) % 256);
            }
        }

        private Color ColorOf(Drawing.Entity e)
        {
            int c = e.Color == 256 ? dwg.FindLayer(e.Layer)?.Color ?? 7 : e.Color;
            if (c != 7) return Palette(c);
            Color bk = BackgroundColor;
            return bk.GetBrightness() > 0.5 ? Color.Black : Color.White;
        }

        private Color BackgroundColor => ColorTranslator.FromWin32(GetColor(0));

        protected override void OnPaint(PaintEventArgs pe)
        {
            var g = pe.Graphics;
            g.Clear(BackgroundColor);
            foreach (var e in dwg.ModelEntities().Where(e => e.Visible))
                PaintEntity(g, e, p => ToWin(p[0], p[1]));
        }

        private void PaintEntity(Graphics g, Drawing.Entity e, Func<double[], PointF> map)
        {
            Color color = selection.Contains(e.Handle) ? Color.OrangeRed : ColorOf(e);
            using (var pen = new Pen(color))
            {
                var pts = e.Points.Select(map).ToArray();
                switch (e.Type)
                {
                    case Point: foreach (var p in pts) { g.DrawLine(pen, p.X - 2, p.Y, p.X + 2, p.Y); g.DrawLine(pen, p.X, p.Y - 2, p.X, p.Y + 2); } break;
                    case Line: case Polyline: case Hatch:
                        if (pts.Length > 1)
                        {
                            if (e.Filled && pts.Length > 2) using (var b = new SolidBrush(color)) g.FillPolygon(b, pts);
                            if (e.Closed && pts.Length > 2) g.DrawPolygon(pen, pts); else g.DrawLines(pen, pts);
                        }
                        break;
                    case Arc:
                        foreach (var seg in Drawing.Segments(e)) g.DrawLine(pen, map(seg[0]), map(seg[1]));
                        break;
                    case Text: case MText:
                        if (pts.Length == 0 || string.IsNullOrEmpty(e.Text)) break;
                        float size = (float)(e.Height / viewScale);
                        if (size < 2 || size > 500) break;
                        var state = g.Save();
                        g.TranslateTransform(pts[0].X, pts[0].Y);
                        g.RotateTransform((float)(-e.Angle * 180 / Math.PI));
                        using (var font = new Font(FontFamily.GenericSansSerif, size, GraphicsUnit.Pixel))
                        using (var b = new SolidBrush(color))
                        {
                            var sz = g.MeasureString(e.Text, font);
                            g.DrawString(e.Text, font, b, -sz.Width * (e.Align % 3) / 2, -sz.Height * (1 - (e.Align / 3) / 2f));
                        }
                        g.Restore(state);
                        break;
                    case Insert:
                        var block = dwg.FindBlock(e.Block);
                        if (block == null || pts.Length == 0) break;
                        foreach (var child in dwg.Entities.Where(c => c.Owner == block.Handle && c.Visible))
                            PaintEntity(g, child, p => map(dwg.Place(e, p)));
                        break;
                }
            }
        }
    }
}
