// Part of the stand-in for the CAD drawing control: the members of _DVecad the program calls to build
// and read back its drawings (entities, vertices, layers, linetypes, blocks, texts, selection, file).
using System;
using System.Collections.Generic;
using System.Linq;

namespace VeCADStandIn
{
    public partial class Vecad
    {
        /// <summary>
        /// Keeps the drawing's entities, layers, linetypes and blocks in dwg, each addressed by an
        /// integer handle, and nearly every change to them calls Invalidate. New entities take the
        /// current layer, color and linetype, and a layer that no longer exists falls back to the
        /// first one. Polylines, polygons and hatches copy the points gathered by AddVertex, which
        /// stay gathered until ClearVertices is called. Erasing only flags an entity as deleted,
        /// and Purge is what removes it. The selection is a list of handles read through 1-based
        /// pointers, and EntityTrim cuts against the edges registered by AddEdge until Purge clears
        /// them.
        /// </summary>
        private int curLayer, curColor = 256, curLinetype;

        /// <summary>The control's "true" in its sbyte results: -1, VB's True, as the program reads it with Not and CBool.</summary>
        private const sbyte VbTrue = -1;

        private int CurLayer => dwg.FindLayer(curLayer) != null ? curLayer : dwg.Layers[0].Handle;

        private Drawing.Entity Add(int type, IEnumerable<double[]> points, Action<Drawing.Entity> set = null)
        {
            var e = new Drawing.Entity { Handle = dwg.NewHandle(), Type = type, Layer = CurLayer, Color = curColor, Linetype = curLinetype, Points = points.Select(p => (double[])p.Clone()).ToList() };
            set?.Invoke(e);
            dwg.Entities.Add(e);
            Invalidate();
            return e;
        }

        private Drawing.Entity E(int hEnt) => dwg.FindEntity(hEnt);

        private static double[] P(double x, double y, double z) => new[] { x, y, z };

        private static void Out(double[] p, ref double x, ref double y, ref double z) { x = p[0]; y = p[1]; z = p.Length > 2 ? p[2] : 0; }

        // ---------------------------------------------------------------- adding

        public void AddVertex(double x, double y, double z) => vertices.Add(P(x, y, z));

        public void ClearVertices() => vertices.Clear();

        public int AddPoint(double x, double y, double z) => Add(Point, new[] { P(x, y, z) }).Handle;

        public int AddLine(double x1, double y1, double z1, double x2, double y2, double z2) => Add(Line, new[] { P(x1, y1, z1), P(x2, y2, z2) }).Handle;

        public int AddPolyline(int type, int bClosed) => Add(Polyline, vertices, e => e.Closed = bClosed != 0).Handle;

        public int AddPolylineW(int type, int bClosed, double width) => Add(Polyline, vertices, e => { e.Closed = bClosed != 0; e.LineWidth = width; }).Handle;

        public int AddPolygon(int flags, int bFilled) => Add(Polyline, vertices, e => { e.Closed = true; e.Filled = bFilled != 0; }).Handle;

        public int AddHatch(string szFileName, string szPattern, double scale, double angle) => Add(Hatch, vertices, e => { e.Closed = true; e.Text = szPattern; e.Height = scale; e.Angle = angle; }).Handle;

        public int AddCircle(double x, double y, double z, double radius) => Add(Arc, new[] { P(x, y, z) }, e => { e.ArcKind = 1; e.Radius = radius; }).Handle;

        public int AddEllipse(double x, double y, double z, double radHor, double radVer, double angle) => Add(Arc, new[] { P(x, y, z) }, e => { e.ArcKind = 3; e.Radius = radHor; e.Radius2 = radVer; e.Angle = angle; }).Handle;

        public int AddArcCSE(double xc, double yc, double z, double xs, double ys, double xe, double ye, int bCCW)
        {
            double a0 = Math.Atan2(ys - yc, xs - xc), a1 = Math.Atan2(ye - yc, xe - xc);
            // Kept counter-clockwise from Start to End.
            return Add(Arc, new[] { P(xc, yc, z) }, e => { e.ArcKind = 2; e.Radius = Math.Sqrt((xs - xc) * (xs - xc) + (ys - yc) * (ys - yc)); e.Start = bCCW != 0 ? a0 : a1; e.End = bCCW != 0 ? a1 : a0; }).Handle;
        }

        public int AddText2(string szText, double x, double y, double z, int align, double height, double width, double angle, double oblique) =>
            Add(Text, new[] { P(x, y, z) }, e => { e.Text = szText ?? ""; e.Align = align; e.Height = height; e.Width = width; e.Angle = angle; e.Oblique = oblique; }).Handle;

        /// <summary>Multi-line text of the standard height 2.5 in a box of the given width (0 for none).</summary>
        public int AddMText(string szText, double width, double x, double y, double z, int align, double angle) =>
            Add(MText, new[] { P(x, y, z) }, e => { e.Text = szText ?? ""; e.Width = width; e.Height = 2.5; e.Align = align; e.Angle = angle; }).Handle;

        // ---------------------------------------------------------------- entities

        public sbyte EntityErase(int hEnt, int bErase)
        {
            var e = E(hEnt);
            if (e == null) return 0;
            // An erased entity keeps its place in the selection, so a walk of the selection that erases goes on to the next one.
            e.Deleted = bErase != 0;
            Invalidate();
            return VbTrue;
        }

        public int EntityGetType(int hEnt) => E(hEnt)?.Type ?? 0;

        public int EntityGetColor(int hEnt) => E(hEnt)?.Color ?? 0;

        public void EntityPutColor(int hEnt, int color) { var e = E(hEnt); if (e != null) { e.Color = color; Invalidate(); } }

        public void EntityPutBordColor(int hEnt, int color) { var e = E(hEnt); if (e != null) { e.BordColor = color; Invalidate(); } }

        public int EntityGetLayerID(int hEnt) => E(hEnt)?.Layer ?? 0;

        public void EntityPutFilled(int hEnt, int bFilled) { var e = E(hEnt); if (e != null) { e.Filled = bFilled != 0; Invalidate(); } }

        public void EntityPutVisible(int hEnt, int bVisible) { var e = E(hEnt); if (e != null) { e.Visible = bVisible != 0; Invalidate(); } }

        public sbyte EntityGetVisible(int hEnt) => E(hEnt)?.Visible == true ? VbTrue : (sbyte)0;

        public int EntityGetNumPaths(int hEnt) => E(hEnt)?.Points.Count > 0 ? 1 : 0;

        public int EntityGetPathSize(int hEnt, int iPath) => iPath == 0 ? E(hEnt)?.Points.Count ?? 0 : 0;

        public sbyte EntityGetVer(int hEnt, int iVer, ref double pX, ref double pY)
        {
            var e = E(hEnt);
            if (e == null || iVer < 0 || iVer >= e.Points.Count) return 0;
            pX = e.Points[iVer][0]; pY = e.Points[iVer][1];
            return VbTrue;
        }

        public void EntityMove(int hEnt, double dX, double dY, double dZ)
        {
            var e = E(hEnt);
            if (e == null) return;
            foreach (var p in e.Points) { p[0] += dX; p[1] += dY; p[2] += dZ; }
            Invalidate();
        }

        public void LineGetPoint1(int hEnt, ref double pX, ref double pY, ref double pZ) { var e = E(hEnt); if (e?.Points.Count > 0) Out(e.Points[0], ref pX, ref pY, ref pZ); }

        public void LineGetPoint2(int hEnt, ref double pX, ref double pY, ref double pZ) { var e = E(hEnt); if (e?.Points.Count > 1) Out(e.Points[1], ref pX, ref pY, ref pZ); }

        public void LinePutPoint1(int hEnt, double x, double y, double z) { var e = E(hEnt); if (e?.Points.Count > 0) { e.Points[0] = P(x, y, z); Invalidate(); } }

        public void LinePutPoint2(int hEnt, double x, double y, double z) { var e = E(hEnt); if (e?.Points.Count > 1) { e.Points[1] = P(x, y, z); Invalidate(); } }

        public int PlineGetNumVers(int hEnt) => E(hEnt)?.Points.Count ?? 0;

        public sbyte PlineGetVer(int hEnt, int iVer, ref double pX, ref double pY, ref double pZ)
        {
            var e = E(hEnt);
            if (e == null || iVer < 0 || iVer >= e.Points.Count) return 0;
            Out(e.Points[iVer], ref pX, ref pY, ref pZ);
            return VbTrue;
        }

        public sbyte PlinePutVer(int hEnt, int iVer, double x, double y, double z)
        {
            var e = E(hEnt);
            if (e == null || iVer < 0 || iVer >= e.Points.Count) return 0;
            e.Points[iVer] = P(x, y, z);
            Invalidate();
            return VbTrue;
        }

        public void PlinePutWidth(int hEnt, double width) { var e = E(hEnt); if (e != null) e.LineWidth = width; }

        public double ArcGetCenterX(int hEnt) => E(hEnt)?.Points[0][0] ?? 0;

        public double ArcGetCenterY(int hEnt) => E(hEnt)?.Points[0][1] ?? 0;

        /// <summary>1 circle, 2 arc, 3 ellipse.</summary>
        public int ArcGetType(int hEnt) => E(hEnt)?.ArcKind ?? 0;

        public void ArcPutRadius(int hEnt, double radius) { var e = E(hEnt); if (e != null) { e.Radius = radius; Invalidate(); } }

        private double[] ArcAt(int hEnt, double t)
        {
            var e = E(hEnt);
            double a1 = e.End < e.Start ? e.End + 2 * Math.PI : e.End;
            return Drawing.ArcPoint(e, e.Start + (a1 - e.Start) * t);
        }

        public void ArcGetStartPt(int hEnt, ref double pX, ref double pY, ref double pZ) => Out(ArcAt(hEnt, 0), ref pX, ref pY, ref pZ);

        public void ArcGetMidPt(int hEnt, ref double pX, ref double pY, ref double pZ) => Out(ArcAt(hEnt, 0.5), ref pX, ref pY, ref pZ);

        public void ArcGetEndPt(int hEnt, ref double pX, ref double pY, ref double pZ) => Out(ArcAt(hEnt, 1), ref pX, ref pY, ref pZ);

        public int TextGetAlign(int hEnt) => E(hEnt)?.Align ?? 0;

        public double TextGetAngle(int hEnt) => E(hEnt)?.Angle ?? 0;

        public void TextPutAlign(int hEnt, int align) { var e = E(hEnt); if (e != null) { e.Align = align; Invalidate(); } }

        public void TextPutAngle(int hEnt, double angle) { var e = E(hEnt); if (e != null) { e.Angle = angle; Invalidate(); } }

        public int MTextGetAlign(int hEnt) => TextGetAlign(hEnt);

        public double MTextGetAngle(int hEnt) => TextGetAngle(hEnt);

        public void MTextPutAlign(int hEnt, int align) => TextPutAlign(hEnt, align);

        public void MTextPutAngle(int hEnt, double angle) => TextPutAngle(hEnt, angle);

        public void MTextGetPoint(int hEnt, ref double pX, ref double pY, ref double pZ) { var e = E(hEnt); if (e?.Points.Count > 0) Out(e.Points[0], ref pX, ref pY, ref pZ); }

        public void MTextPutPoint(int hEnt, double x, double y, double z) { var e = E(hEnt); if (e?.Points.Count > 0) { e.Points[0] = P(x, y, z); Invalidate(); } }

        public void MTextPutText(int hEnt, string szText) { var e = E(hEnt); if (e != null) { e.Text = szText ?? ""; Invalidate(); } }

        /// <summary>
        /// Cuts a line or polyline at the trimming edges (AddEdge) around (x, y): the piece between the
        /// two edge crossings nearest that point on its segment is removed. 0 when nothing is cut.
        /// </summary>
        public sbyte EntityTrim(int hEnt, double x, double y)
        {
            var e = E(hEnt);
            if (e == null || (e.Type != Line && e.Type != Polyline) || e.Closed || e.Points.Count < 2) return 0;
            var edgeSegments = edges.Select(E).Where(k => k != null).SelectMany(Drawing.Segments).ToList();
            // Position along the entity (segment index + fraction) of every edge crossing.
            var cuts = new List<double>();
            for (int i = 0; i + 1 < e.Points.Count; i++)
                foreach (var s in edgeSegments)
                {
                    double t = Crossing(e.Points[i], e.Points[i + 1], s[0], s[1]);
                    if (t >= 0) cuts.Add(i + t);
                }
            if (cuts.Count == 0) return 0;
            double at = Enumerable.Range(0, e.Points.Count - 1).Select(i => new { i, d = Drawing.Segments(new Drawing.Entity { Points = { e.Points[i], e.Points[i + 1] } }).Select(sg => Near(sg[0], sg[1], x, y)).First() })
                .OrderBy(k => k.d.Item1).Select(k => k.i + k.d.Item2).First();
            double from = cuts.Where(c => c < at - 1e-9).DefaultIfEmpty(0).Max(), to = cuts.Where(c => c > at + 1e-9).DefaultIfEmpty(e.Points.Count - 1).Min();
            if (from == 0 && to == e.Points.Count - 1) return 0;
            var before = Piece(e.Points, 0, from);
            var after = Piece(e.Points, to, e.Points.Count - 1);
            if (before.Count > 1 && after.Count > 1)
                Add(e.Type, after, k => { k.Layer = e.Layer; k.Color = e.Color; k.Linetype = e.Linetype; k.Owner = e.Owner; k.LineWidth = e.LineWidth; });
            e.Points = before.Count > 1 ? before : after;
            Invalidate();
            return VbTrue;
        }

        private static double[] Lerp(double[] a, double[] b, double t) => new[] { a[0] + (b[0] - a[0]) * t, a[1] + (b[1] - a[1]) * t, a[2] + (b[2] - a[2]) * t };

        private static List<double[]> Piece(List<double[]> pts, double from, double to)
        {
            var piece = new List<double[]>();
            if (to - from < 1e-9) return piece;
            int i0 = (int)Math.Floor(from), i1 = (int)Math.Floor(to);
            piece.Add(Lerp(pts[i0], pts[Math.Min(i0 + 1, pts.Count - 1)], from - i0));
            for (int i = i0 + 1; i <= i1 && i < pts.Count; i++) piece.Add((double[])pts[i].Clone());
            if (to - i1 > 1e-9) piece.Add(Lerp(pts[i1], pts[i1 + 1], to - i1));
            return piece;
        }

        private static Tuple<double, double> Near(double[] a, double[] b, double x, double y)
        {
            double dx = b[0] - a[0], dy = b[1] - a[1], len = dx * dx + dy * dy;
            double t = len == 0 ? 0 : Math.Max(0, Math.Min(1, ((x - a[0]) * dx + (y - a[1]) * dy) / len));
            return Tuple.Create(Math.Sqrt(Math.Pow(a[0] + t * dx - x, 2) + Math.Pow(a[1] + t * dy - y, 2)), t);
        }

        /// <summary>Fraction along a-b where it crosses c-d, or -1.</summary>
        private static double Crossing(double[] a, double[] b, double[] c, double[] d)
        {
            double rx = b[0] - a[0], ry = b[1] - a[1], sx = d[0] - c[0], sy = d[1] - c[1], den = rx * sy - ry * sx;
            if (Math.Abs(den) < 1e-12) return -1;
            double t = ((c[0] - a[0]) * sy - (c[1] - a[1]) * sx) / den, u = ((c[0] - a[0]) * ry - (c[1] - a[1]) * rx) / den;
            return t >= 0 && t <= 1 && u >= 0 && u <= 1 ? t : -1;
        }

        /// <summary>Adds a trimming edge for EntityTrim.</summary>
        public sbyte AddEdge(int hEnt)
        {
            if (E(hEnt) == null) return 0;
            edges.Add(hEnt);
            return VbTrue;
        }

        // ---------------------------------------------------------------- layers and linetypes

        public int AddLayer(string szName, int color, int hLinetype, int lweight)
        {
            var l = dwg.Layers.FirstOrDefault(k => string.Equals(k.Name, szName, StringComparison.OrdinalIgnoreCase));
            if (l == null) dwg.Layers.Add(l = new Drawing.Layer { Handle = dwg.NewHandle(), Name = szName });
            l.Color = color; l.Linetype = hLinetype; l.Lweight = lweight;
            return l.Handle;
        }

        public int GetLayerByName(string szName) => dwg.Layers.FirstOrDefault(k => string.Equals(k.Name, szName, StringComparison.OrdinalIgnoreCase))?.Handle ?? 0;

        public int GetLayerByID(int iD) => dwg.FindLayer(iD)?.Handle ?? 0;

        public int GetFirstLayer() => dwg.Layers[0].Handle;

        public int GetNextLayer(int hLayer)
        {
            int i = dwg.Layers.FindIndex(k => k.Handle == hLayer);
            return i >= 0 && i + 1 < dwg.Layers.Count ? dwg.Layers[i + 1].Handle : 0;
        }

        public string LayerGetName(int hLayer) => dwg.FindLayer(hLayer)?.Name ?? "";

        public void LayerPutColor(int hLayer, int color) { var l = dwg.FindLayer(hLayer); if (l != null) { l.Color = color; Invalidate(); } }

        public int LayerGetFirstEntity(int hLayer) => dwg.ModelEntities().FirstOrDefault(e => e.Layer == hLayer)?.Handle ?? 0;

        public int LayerGetNextEntity(int hLayer, int hEnt) => dwg.ModelEntities().SkipWhile(e => e.Handle != hEnt).Skip(1).FirstOrDefault(e => e.Layer == hLayer)?.Handle ?? 0;

        public sbyte SetCurLayerByName(string szName)
        {
            int h = GetLayerByName(szName);
            if (h == 0) return 0;
            curLayer = h;
            return VbTrue;
        }

        public sbyte SetCurLayerByID(int iD)
        {
            if (dwg.FindLayer(iD) == null) return 0;
            curLayer = iD;
            return VbTrue;
        }

        public void SetCurColor(int color) => curColor = color;

        public int AddLinetype(string szName, string szDescr, string szData)
        {
            var t = dwg.Linetypes.FirstOrDefault(k => string.Equals(k.Name, szName, StringComparison.OrdinalIgnoreCase));
            if (t == null) dwg.Linetypes.Add(t = new Drawing.Linetype { Handle = dwg.NewHandle(), Name = szName });
            t.Description = szDescr ?? ""; t.Data = szData ?? "";
            return t.Handle;
        }

        public int GetLinetypeByName(string szName) => dwg.Linetypes.FirstOrDefault(k => string.Equals(k.Name, szName, StringComparison.OrdinalIgnoreCase))?.Handle ?? 0;

        public sbyte SetCurLinetypeByName(string szName)
        {
            int h = GetLinetypeByName(szName);
            if (h == 0) return 0;
            curLinetype = h;
            return VbTrue;
        }

        // ---------------------------------------------------------------- blocks

        public int AddBlock(string szName, double x, double y, double z)
        {
            var b = new Drawing.Block { Handle = dwg.NewHandle(), Name = szName, Origin = P(x, y, z) };
            dwg.Blocks.Add(b);
            return b.Handle;
        }

        public int GetBlockByName(string szName) => dwg.Blocks.LastOrDefault(b => string.Equals(b.Name, szName, StringComparison.OrdinalIgnoreCase))?.Handle ?? 0;

        public int BlockGetID(int hBlock) => dwg.FindBlock(hBlock)?.Handle ?? 0;

        /// <summary>Moves an entity of the model into a block definition.</summary>
        public sbyte BlockAddEntity(int hBlock, int hEnt)
        {
            var e = E(hEnt);
            if (e == null || dwg.FindBlock(hBlock) == null) return 0;
            e.Owner = hBlock;
            selection.Remove(hEnt);
            Invalidate();
            return VbTrue;
        }

        public int AddInsBlock(int hBlock, double x, double y, double z, double scale, double angle) =>
            dwg.FindBlock(hBlock) == null ? 0 : Add(Insert, new[] { P(x, y, z) }, e => { e.Block = hBlock; e.Scale = new[] { scale, scale, scale }; e.Angle = angle; }).Handle;

        public void InsBlockPutScaleX(int hEnt, double scale) { var e = E(hEnt); if (e != null) e.Scale[0] = scale; }

        public void InsBlockPutScaleY(int hEnt, double scale) { var e = E(hEnt); if (e != null) e.Scale[1] = scale; }

        public void InsBlockPutScaleZ(int hEnt, double scale) { var e = E(hEnt); if (e != null) e.Scale[2] = scale; }

        // ---------------------------------------------------------------- selection

        public sbyte SelectEntity(int hEnt, int bSelect)
        {
            if (E(hEnt) == null) return 0;
            selection.Remove(hEnt);
            if (bSelect != 0) selection.Add(hEnt);
            Invalidate();
            return VbTrue;
        }

        public void SelClear() { selection.Clear(); Invalidate(); }

        /// <summary>Selects (or deselects) every entity of the model.</summary>
        public int SelectByPage(int bSelect)
        {
            selection.Clear();
            if (bSelect != 0) selection.AddRange(dwg.ModelEntities().Select(e => e.Handle));
            Invalidate();
            return selection.Count;
        }

        /// <summary>Selects the entities with a point inside the polygon entity (bInside) or touching it; the polygon itself is the shape selected by, not selected.</summary>
        public int SelectByPolygon(int hPolygon, int bInside, int bSelect)
        {
            var polygon = E(hPolygon);
            if (polygon == null) return 0;
            int n = 0;
            foreach (var e in dwg.ModelEntities().Where(k => k != polygon).ToList())
            {
                var pts = dwg.Outline(e).ToList();
                bool hit = bInside != 0 ? pts.Count > 0 && pts.Any(p => Drawing.Inside(polygon.Points, p[0], p[1])) : pts.All(p => Drawing.Inside(polygon.Points, p[0], p[1]));
                if (!hit) continue;
                SelectEntity(e.Handle, bSelect);
                n++;
            }
            return n;
        }

        /// <summary>Selection pointers are 1-based positions in the selection; 0 ends it.</summary>
        public int SelGetFirstPtr() => selection.Count > 0 ? 1 : 0;

        public int SelGetNextPtr(int ptr) => ptr > 0 && ptr < selection.Count ? ptr + 1 : 0;

        public int GetEntityByPtr(int ptr) => ptr > 0 && ptr <= selection.Count ? selection[ptr - 1] : 0;

        private IEnumerable<Drawing.Entity> Selected() => selection.Select(E).Where(e => e != null).ToList();

        public void SelMove(double dX, double dY, double dZ)
        {
            foreach (var e in Selected()) EntityMove(e.Handle, dX, dY, dZ);
        }

        public void SelRotate(double x, double y, double z, double angle)
        {
            double c = Math.Cos(angle), s = Math.Sin(angle);
            foreach (var e in Selected())
            {
                foreach (var p in e.Points)
                {
                    double dx = p[0] - x, dy = p[1] - y;
                    p[0] = x + dx * c - dy * s; p[1] = y + dx * s + dy * c;
                }
                if (e.Type == Text || e.Type == MText || e.Type == Insert || e.ArcKind == 3) e.Angle += angle;
                if (e.ArcKind == 2) { e.Start += angle; e.End += angle; }
            }
            Invalidate();
        }

        /// <summary>Copies the selected entities in place; the copies become the selection.</summary>
        public void SelCopy()
        {
            var copies = Selected().Select(e => e.Copy(dwg.NewHandle())).ToList();
            dwg.Entities.AddRange(copies);
            selection.Clear();
            selection.AddRange(copies.Select(e => e.Handle));
            Invalidate();
        }

        public void SelErase()
        {
            foreach (var e in Selected()) e.Deleted = true;
            selection.Clear();
            Invalidate();
        }

        /// <summary>Joins the selected lines and open polylines whose ends meet within delta into polylines.</summary>
        public void SelJoin(double delta)
        {
            var open = Selected().Where(e => (e.Type == Line || e.Type == Polyline) && !e.Closed && e.Points.Count > 1).ToList();
            bool Near2(double[] a, double[] b) => Math.Abs(a[0] - b[0]) <= delta && Math.Abs(a[1] - b[1]) <= delta;
            bool joined = true;
            while (joined)
            {
                joined = false;
                foreach (var a in open)
                    foreach (var b in open)
                    {
                        if (a == b || a.Deleted || b.Deleted) continue;
                        var pb = b.Points.ToList();
                        if (Near2(a.Points.Last(), pb.Last()) || Near2(a.Points[0], pb[0])) pb.Reverse();
                        if (Near2(a.Points.Last(), pb[0])) a.Points.AddRange(pb.Skip(1));
                        else if (Near2(a.Points[0], pb.Last())) a.Points.InsertRange(0, pb.Take(pb.Count - 1));
                        else continue;
                        a.Type = Polyline;
                        b.Deleted = true;
                        joined = true;
                    }
                open.RemoveAll(e => e.Deleted);
            }
            selection.RemoveAll(h => E(h) == null);
            Invalidate();
        }

        // ---------------------------------------------------------------- drawing

        /// <summary>0 clears the drawing (entities and blocks); any other mode drops erased entities.</summary>
        public int Purge(int mode)
        {
            int n = dwg.Entities.Count;
            if (mode == 0) dwg.Clear(); else dwg.Entities.RemoveAll(e => e.Deleted);
            selection.Clear();
            edges.Clear();
            Invalidate();
            return n - dwg.Entities.Count;
        }

        public sbyte FileSaveAs(string szFileName)
        {
            try
            {
                dwg.Save(szFileName);
                return VbTrue;
            }
            catch (Exception ex) when (ex is System.IO.IOException || ex is UnauthorizedAccessException || ex is ArgumentException || ex is NotSupportedException)
            {
                return 0;
            }
        }
    }
}
