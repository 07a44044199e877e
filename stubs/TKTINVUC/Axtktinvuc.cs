// Stand-in for the 3D terrain viewer ActiveX control AxTKTINVUCLib.Axtktinvuc (its native control can't be had, and
// AxHost does not work under Mono). A plain Windows Forms control that keeps the viewer's settings and draws the TIN
// it is given in a simple oblique view, coloured by height. Only the members the program calls.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using TKTINVUCLib;

namespace AxTKTINVUCLib
{
    public class Axtktinvuc : Control, ISupportInitialize
    {
        public Axtktinvuc() { DoubleBuffered = true; BackColor = Color.Black; }
        [Browsable(false)] public AxHost.State OcxState { get; set; }
        public tkViewMode ViewMode { get; set; } = tkViewMode.vmNone;
        public CursorMode CursorMode { get; set; } = CursorMode.None;
        public bool Fog { get; set; }
        public bool DrawToken { get; set; }
        public bool DrawCompass { get; set; }
        public bool CenterBlimp { get; set; }
        public double TinScale { get => scale; set { scale = value; Invalidate(); } }
        public object Tin { get; set; }
        public object Image { get; set; }
        double scale = 1;
        bool initialized;
        public void BeginInit() { }
        public void EndInit() { }
        public bool Initialize() => initialized = true;
        public void Uninitialize() => initialized = false;
        public bool Build() { Invalidate(); return Tin is MapWinGIS.Tin; }
        public void RemoveFeature(int FeatureHandle) { }
        public void ClearFeatures() { }
        /// <summary>The current view as a MapWinGIS image.</summary>
        public object SnapShot()
        {
            var bmp = new Bitmap(Math.Max(1, Width), Math.Max(1, Height));
            DrawToBitmap(bmp, new Rectangle(0, 0, bmp.Width, bmp.Height));
            var img = new MapWinGIS.Image();
            var tmp = System.IO.Path.GetTempFileName() + ".bmp";
            bmp.Save(tmp);
            img.Open(tmp);
            return img;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!initialized || !(Tin is MapWinGIS.Tin tin) || tin.NumTriangles == 0 || ViewMode == tkViewMode.vmNone) return;
            var v = tin.Vertices;
            double x0 = v.Min(p => p[0]), x1 = v.Max(p => p[0]), y0 = v.Min(p => p[1]), y1 = v.Max(p => p[1]), z0 = v.Min(p => p[2]), z1 = v.Max(p => p[2]);
            double s = 0.9 * Math.Min(Width / Math.Max(1e-9, x1 - x0), Height / Math.Max(1e-9, (y1 - y0) * 0.6 + (z1 - z0) * scale));
            PointF P(double[] p) => new PointF((float)(Width / 2 + (p[0] - (x0 + x1) / 2) * s), (float)(Height * 0.95 - (p[1] - y0) * 0.6 * s - (p[2] - z0) * scale * s));
            foreach (var t in tin.Triangles.OrderByDescending(t => v[t[0]][1]))
            {
                int c = (int)(255 * ((v[t[0]][2] + v[t[1]][2] + v[t[2]][2]) / 3 - z0) / Math.Max(1e-9, z1 - z0));
                using (var b = new SolidBrush(Color.FromArgb(60 + c * 3 / 4, 160, 60 + c / 2))) e.Graphics.FillPolygon(b, t.Select(i => P(v[i])).ToArray());
            }
        }
    }
}
