// Stand-in for the MapWinGIS GIS engine (vector part): Point, Extents, Shape, Shapefile and the enums the program uses.
// Only the members the program calls. Geometry work and shapefile reading/writing are handed on to NetTopologySuite
// and NetTopologySuite.IO.Esri.Shapefile.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using NetTopologySuite.Geometries;
using Esri = NetTopologySuite.IO.Esri;

namespace MapWinGIS
{
    public interface ICallback { void Progress(string KeyOfSender, int Percent, string Message); void Error(string KeyOfSender, string ErrorMsg); }

    public enum ShpfileType { SHP_NULLSHAPE = 0, SHP_POINT = 1, SHP_POLYLINE = 3, SHP_POLYGON = 5, SHP_MULTIPOINT = 8, SHP_POINTZ = 11, SHP_POLYLINEZ = 13, SHP_POLYGONZ = 15, SHP_MULTIPOINTZ = 18, SHP_POINTM = 21, SHP_POLYLINEM = 23, SHP_POLYGONM = 25, SHP_MULTIPOINTM = 28 }
    public enum SelectMode { INTERSECTION = 0, INCLUSION = 1 }
    public enum tkUnitsOfMeasure { umDecimalDegrees, umMiliMeters, umCentimeters, umInches, umFeets, umYards, umMeters, umMiles, umKilometers }
    public enum tkCursorMode { cmZoomIn = 0, cmZoomOut = 1, cmPan = 2, cmSelection = 3, cmNone = 4 }
    public enum tkDrawReferenceList { dlScreenReferencedList = 0, dlSpatiallyReferencedList = 1 }

    public class Point
    {
        public double x { get; set; }
        public double y { get; set; }
        public double Z { get; set; }
        public double M { get; set; }
    }

    public class Extents
    {
        public double xMin { get; private set; }
        public double yMin { get; private set; }
        public double zMin { get; private set; }
        public double xMax { get; private set; }
        public double yMax { get; private set; }
        public double zMax { get; private set; }
        public void SetBounds(double xMin, double yMin, double zMin, double xMax, double yMax, double zMax)
        { this.xMin = Math.Min(xMin, xMax); this.yMin = Math.Min(yMin, yMax); this.zMin = zMin; this.xMax = Math.Max(xMin, xMax); this.yMax = Math.Max(yMin, yMax); this.zMax = zMax; }
        internal static Extents Of(double x0, double y0, double x1, double y1) { var e = new Extents(); e.SetBounds(x0, y0, 0, x1, y1, 0); return e; }
    }

    public class ShapeDrawingOptions
    {
        public uint VerticesColor { get; set; }
        public uint LineColor { get; set; }
        public float LineWidth { get; set; } = 1;
        public uint FillColor { get; set; }
        public uint FillColor2 { get; set; }
        public uint FillBgColor { get; set; }
    }

    public class Shape
    {
        internal readonly List<Point> Points = new List<Point>();
        internal readonly List<int> Parts = new List<int>();
        static readonly GeometryFactory Gf = new GeometryFactory();
        public ShpfileType ShapeType { get; set; }

        public bool Create(ShpfileType ShpType) { ShapeType = ShpType; Points.Clear(); Parts.Clear(); return true; }
        public int numPoints => Points.Count;
        public int NumParts => Parts.Count;
        public Point Point(int PointIndex) => PointIndex >= 0 && PointIndex < Points.Count ? Points[PointIndex] : null;
        public bool InsertPoint(Point NewPoint, int PointIndex)
        {
            if (NewPoint == null || PointIndex < 0 || PointIndex > Points.Count) return false;
            Points.Insert(PointIndex, NewPoint);
            return true;
        }
        public bool DeletePoint(int PointIndex)
        {
            if (PointIndex < 0 || PointIndex >= Points.Count) return false;
            Points.RemoveAt(PointIndex);
            return true;
        }
        public bool InsertPart(int PointIndex, int PartIndex)
        {
            if (PartIndex < 0 || PartIndex > Parts.Count) return false;
            Parts.Insert(PartIndex, PointIndex);
            return true;
        }
        public double Length => ToGeometry().Length;
        public bool IsValid { get { try { var g = ToGeometry(); return !g.IsEmpty && g.IsValid; } catch (Exception) { return false; } } }
        public bool FixUp(out Shape retval)
        {
            var g = ToGeometry();
            retval = FromGeometry(g is Polygon || g is MultiPolygon ? g.Buffer(0) : g, ShapeType);
            return retval != null;
        }
        public bool PointInThisPoly(Point pt) => ToGeometry().Contains(Gf.CreatePoint(new Coordinate(pt.x, pt.y)));
        /// <summary>Intersection with another shape; results gets an array of shapes, one per part of the intersection.</summary>
        public bool GetIntersection(Shape Shape, out object Results)
        {
            var inter = ToGeometry().Intersection(Shape.ToGeometry());
            var list = new List<Shape>();
            for (int i = 0; i < inter.NumGeometries; i++)
            {
                var s = FromGeometry(inter.GetGeometryN(i), ShpfileType.SHP_NULLSHAPE);
                if (s != null && s.numPoints > 0) list.Add(s);
            }
            Results = list.ToArray();
            return list.Count > 0;
        }
        public Extents Extents { get { var e = ToGeometry().EnvelopeInternal; return Extents.Of(e.MinX, e.MinY, e.MaxX, e.MaxY); } }

        IEnumerable<Coordinate[]> PartCoords()
        {
            var starts = Parts.Count == 0 ? new List<int> { 0 } : Parts.OrderBy(p => p).ToList();
            for (int i = 0; i < starts.Count; i++)
            {
                int end = i + 1 < starts.Count ? starts[i + 1] : Points.Count;
                yield return Points.Skip(starts[i]).Take(end - starts[i]).Select(p => new CoordinateZ(p.x, p.y, p.Z)).ToArray<Coordinate>();
            }
        }

        internal Geometry ToGeometry()
        {
            switch (Family(ShapeType))
            {
                case ShpfileType.SHP_POINT:
                    return Points.Count == 0 ? (Geometry)Gf.CreatePoint() : Gf.CreatePoint(new CoordinateZ(Points[0].x, Points[0].y, Points[0].Z));
                case ShpfileType.SHP_MULTIPOINT:
                    return Gf.CreateMultiPointFromCoords(Points.Select(p => new Coordinate(p.x, p.y)).ToArray());
                case ShpfileType.SHP_POLYLINE:
                    var lines = PartCoords().Where(c => c.Length > 1).Select(c => Gf.CreateLineString(c)).ToArray();
                    return lines.Length == 1 ? (Geometry)lines[0] : Gf.CreateMultiLineString(lines);
                case ShpfileType.SHP_POLYGON:
                    var rings = PartCoords().Where(c => c.Length > 3).Select(c => Gf.CreateLinearRing(c[0].Equals2D(c[c.Length - 1]) ? c : c.Concat(new[] { c[0] }).ToArray())).ToArray();
                    return rings.Length == 0 ? Gf.CreatePolygon() : Gf.CreatePolygon(rings[0], rings.Skip(1).ToArray());
                default:
                    return Gf.CreateGeometryCollection();
            }
        }

        internal static ShpfileType Family(ShpfileType t)
        {
            switch (t)
            {
                case ShpfileType.SHP_POINTM: case ShpfileType.SHP_POINTZ: return ShpfileType.SHP_POINT;
                case ShpfileType.SHP_POLYLINEM: case ShpfileType.SHP_POLYLINEZ: return ShpfileType.SHP_POLYLINE;
                case ShpfileType.SHP_POLYGONM: case ShpfileType.SHP_POLYGONZ: return ShpfileType.SHP_POLYGON;
                case ShpfileType.SHP_MULTIPOINTM: case ShpfileType.SHP_MULTIPOINTZ: return ShpfileType.SHP_MULTIPOINT;
                default: return t;
            }
        }

        internal static Shape FromGeometry(Geometry g, ShpfileType type)
        {
            var s = new Shape();
            IEnumerable<Geometry> parts;
            if (g is NetTopologySuite.Geometries.Point) s.ShapeType = ShpfileType.SHP_POINT;
            else if (g is MultiPoint) s.ShapeType = ShpfileType.SHP_MULTIPOINT;
            else if (g is LineString || g is MultiLineString) s.ShapeType = ShpfileType.SHP_POLYLINE;
            else if (g is Polygon || g is MultiPolygon) s.ShapeType = ShpfileType.SHP_POLYGON;
            else return null;
            if (type != ShpfileType.SHP_NULLSHAPE && Family(type) == s.ShapeType) s.ShapeType = type;
            if (g is Polygon || g is MultiPolygon)
                parts = Enumerable.Range(0, g.NumGeometries).Select(i => (Polygon)g.GetGeometryN(i)).SelectMany(p => new Geometry[] { p.ExteriorRing }.Concat(p.InteriorRings));
            else if (g is MultiPoint) parts = new[] { g };
            else parts = Enumerable.Range(0, g.NumGeometries).Select(i => g.GetGeometryN(i));
            foreach (var part in parts)
            {
                s.Parts.Add(s.Points.Count);
                foreach (var c in part.Coordinates) s.Points.Add(new Point { x = c.X, y = c.Y, Z = double.IsNaN(c.Z) ? 0 : c.Z });
            }
            if (s.ShapeType == ShpfileType.SHP_POINT || s.ShapeType == ShpfileType.SHP_MULTIPOINT) s.Parts.Clear();
            return s;
        }
    }

    public class Shapefile
    {
        readonly List<Shape> shapes = new List<Shape>();
        public string Filename { get; private set; } = "";
        public ShpfileType ShapefileType { get; private set; }
        public ShapeDrawingOptions DefaultDrawingOptions { get; set; } = new ShapeDrawingOptions();
        public bool EditingShapes { get; private set; }
        public int LastErrorCode { get; private set; }
        public string CdlgFilter => "ESRI Shapefiles (*.shp)|*.shp";
        /// <summary>
        /// Any non-zero code gives one generic text in this stub, unlike MapWinGIS, which returns a
        /// description for each error code.
        /// </summary>
        public string ErrorMsg(int ErrorCode) => ErrorCode == 0 ? "No Error" : "Shapefile error " + ErrorCode;
        public int NumShapes => shapes.Count;
        public Shape Shape(int ShapeIndex) => ShapeIndex >= 0 && ShapeIndex < shapes.Count ? shapes[ShapeIndex] : null;
        internal IReadOnlyList<Shape> Shapes => shapes;

        /// <summary>An empty file name makes an in-memory shapefile; otherwise the empty shapefile is written at once.</summary>
        public bool CreateNew(string ShapefileName, ShpfileType ShapefileType)
        {
            shapes.Clear();
            this.ShapefileType = ShapefileType;
            Filename = ShapefileName ?? "";
            EditingShapes = true;
            return Filename.Length == 0 || Write(Filename);
        }
        /// <summary>
        /// This is the same as CreateNew in this stub, and Write adds an MWShapeID field to every
        /// shapefile. In MapWinGIS only CreateNewWithShapeID adds that field to the table.
        /// </summary>
        public bool CreateNewWithShapeID(string ShapefileName, ShpfileType ShapefileType) => CreateNew(ShapefileName, ShapefileType);

        /// <summary>
        /// Only the geometries are read in this stub. The .dbf attribute table that MapWinGIS opens
        /// alongside them is not loaded.
        /// </summary>
        public bool Open(string ShapefileName, ICallback cBack = null)
        {
            try
            {
                var type = (ShpfileType)(int)Esri.Shapefile.GetShapeType(ShapefileName);
                var geoms = Esri.Shapefile.ReadAllGeometries(ShapefileName);
                shapes.Clear();
                ShapefileType = type;
                foreach (var g in geoms) shapes.Add(Shape_FromGeometry(g, type));
                Filename = ShapefileName;
                LastErrorCode = 0;
                return true;
            }
            catch (Exception ex)
            {
                LastErrorCode = 1;
                cBack?.Error("Shapefile", ex.Message);
                return false;
            }
        }
        static Shape Shape_FromGeometry(Geometry g, ShpfileType type) => MapWinGIS.Shape.FromGeometry(g, type) ?? new Shape { ShapeType = ShpfileType.SHP_NULLSHAPE };

        public bool Close() { shapes.Clear(); EditingShapes = false; return true; }
        /// <summary>
        /// Only the flag is set here, and EditInsertShape and EditDeleteShape never check it.
        /// MapWinGIS refuses shape edits while the shapefile is not in editing mode.
        /// </summary>
        public bool StartEditingShapes(bool StartEditTable = true, ICallback cBack = null) { EditingShapes = true; return true; }
        public bool StopEditingShapes(bool ApplyChanges = true, bool StopEditTable = true, ICallback cBack = null)
        {
            EditingShapes = false;
            return !ApplyChanges || Filename.Length == 0 || Write(Filename);
        }
        public bool SaveAs(string ShapefileName, ICallback cBack = null)
        {
            if (!Write(ShapefileName)) return false;
            Filename = ShapefileName;
            return true;
        }

        public int EditAddShape(Shape Shape) => EditInsertShape(Shape, shapes.Count) ? shapes.Count - 1 : -1;
        public bool EditInsertShape(Shape Shape, int ShapeIndex)
        {
            if (Shape == null || ShapeIndex < 0 || ShapeIndex > shapes.Count) { LastErrorCode = 2; return false; }
            shapes.Insert(ShapeIndex, Shape);
            return true;
        }
        public bool EditDeleteShape(int ShapeIndex)
        {
            if (ShapeIndex < 0 || ShapeIndex >= shapes.Count) { LastErrorCode = 2; return false; }
            shapes.RemoveAt(ShapeIndex);
            return true;
        }
        public bool EditClear() { shapes.Clear(); return true; }

        /// <summary>Indices of the shapes that meet (or lie inside, for INCLUSION) the box, widened by Tolerance.</summary>
        public bool SelectShapes(Extents BoundBox, double Tolerance, SelectMode SelectMode, ref object Result)
        {
            var box = new GeometryFactory().ToGeometry(new Envelope(BoundBox.xMin - Tolerance, BoundBox.xMax + Tolerance, BoundBox.yMin - Tolerance, BoundBox.yMax + Tolerance));
            var hits = Enumerable.Range(0, shapes.Count).Where(i =>
            {
                var g = shapes[i].ToGeometry();
                return !g.IsEmpty && (SelectMode == SelectMode.INTERSECTION ? box.Intersects(g) : box.Contains(g));
            }).ToArray();
            Result = hits;
            return hits.Length > 0;
        }

        public Extents Extents
        {
            get
            {
                var env = new Envelope();
                foreach (var s in shapes) foreach (var p in s.Points) env.ExpandToInclude(p.x, p.y);
                return env.IsNull ? Extents.Of(0, 0, 0, 0) : Extents.Of(env.MinX, env.MinY, env.MaxX, env.MaxY);
            }
        }

        bool Write(string path)
        {
            try
            {
                // Family reduces Z and M types to the plain type, so the file is written as 2D and
                // point Z and M values are dropped. MapWinGIS writes the Z or M type the shapefile
                // was created with.
                var options = new Esri.Shapefiles.Writers.ShapefileWriterOptions((Esri.ShapeType)(int)MapWinGIS.Shape.Family(ShapefileType));
                options.AddNumericInt32Field("MWShapeID");
                using (var writer = Esri.Shapefile.OpenWrite(path, options))
                {
                    for (int i = 0; i < shapes.Count; i++)
                    {
                        writer.Geometry = shapes[i].ToGeometry();
                        writer.Fields["MWShapeID"].Value = i;
                        writer.Write();
                    }
                }
                LastErrorCode = 0;
                return true;
            }
            catch (Exception) { LastErrorCode = 3; return false; }
        }
    }
}
