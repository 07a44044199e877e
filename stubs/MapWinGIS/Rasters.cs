// Stand-in for the MapWinGIS GIS engine (raster part): Grid (ESRI ASCII grid files), GridHeader, GridColorScheme,
// Image (bitmaps placed by a world file), Utils (grid to image, grid merge, contour lines) and Tin (a triangulated
// terrain built from a grid). Only the members the program calls; the heights come from the grid file itself.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;

[assembly: System.Runtime.CompilerServices.InternalsVisibleTo("AxTKTINVUCLib")]

namespace MapWinGIS
{
    public enum GridDataType { InvalidDataType = -1, ShortDataType = 0, LongDataType, FloatDataType, DoubleDataType, UnknownDataType, ByteDataType }
    public enum GridFileType { InvalidGridFileType = -1, Ascii = 0, Binary, Esri, GeoTiff, Sdts, PAux, PCIDsk, DTed, Bil, Ecw, MrSid, Flt, Dem, UseExtension }
    public enum ImageType { BITMAP_FILE = 0, GIF_FILE, USE_FILE_EXTENSION, TIFF_FILE, PNG_FILE, JPEG_FILE }
    public enum PredefinedColorScheme { FallLeaves = 0, SummerMountains, Desert, Glaciers, Meadow, ValleyFires, DeadSea, Highway1 }
    public enum tkInterpolationMode { imNone = 0, imBilinear, imBicubic, imHighQualityBilinear, imHighQualityBicubic }
    public enum SplitMethod { InscribedRadius = 0, AngleDeviation = 1 }

    public class GridHeader
    {
        public int NumberCols { get; set; }
        public int NumberRows { get; set; }
        public double dX { get; set; }
        public double dY { get; set; }
        /// <summary>Centre of the lower-left cell.</summary>
        public double XllCenter { get; set; }
        public double YllCenter { get; set; }
        public double NodataValue { get; set; } = -9999;
    }

    public class Grid
    {
        double[,] values;          // [row, col], row 0 on top
        double fileNodata;
        public GridHeader Header { get; private set; } = new GridHeader();
        public string Filename { get; private set; } = "";
        public string CdlgFilter => "ASCII grids (*.asc;*.arc)|*.asc;*.arc";

        /// <summary>
        /// DataType, InRam and FileType are ignored in this stub, and every file is parsed as an
        /// ESRI ASCII grid held in memory. MapWinGIS also opens binary and other raster formats,
        /// chosen by FileType or by the extension.
        /// </summary>
        public bool Open(string Filename, GridDataType DataType = GridDataType.UnknownDataType, bool InRam = true, GridFileType FileType = GridFileType.UseExtension, ICallback cBack = null)
        {
            try
            {
                var tokens = File.ReadAllText(Filename).Split(new[] { ' ', '\t', '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries);
                var h = new GridHeader();
                var keys = new Dictionary<string, double>(StringComparer.OrdinalIgnoreCase);
                int i = 0;
                while (i + 1 < tokens.Length && char.IsLetter(tokens[i][0]))
                { keys[tokens[i]] = double.Parse(tokens[i + 1], CultureInfo.InvariantCulture); i += 2; }
                h.NumberCols = (int)keys["ncols"]; h.NumberRows = (int)keys["nrows"];
                h.dX = keys.ContainsKey("cellsize") ? keys["cellsize"] : keys["dx"];
                h.dY = keys.ContainsKey("cellsize") ? keys["cellsize"] : keys["dy"];
                h.XllCenter = keys.ContainsKey("xllcenter") ? keys["xllcenter"] : keys["xllcorner"] + h.dX / 2;
                h.YllCenter = keys.ContainsKey("yllcenter") ? keys["yllcenter"] : keys["yllcorner"] + h.dY / 2;
                h.NodataValue = fileNodata = keys.TryGetValue("nodata_value", out var nd) ? nd : -9999;
                values = new double[h.NumberRows, h.NumberCols];
                for (int r = 0; r < h.NumberRows; r++)
                    for (int c = 0; c < h.NumberCols; c++)
                    {
                        values[r, c] = double.Parse(tokens[i++], CultureInfo.InvariantCulture);
                        if (cBack != null && c == 0 && r % 50 == 0) cBack.Progress("Grid", 100 * r / h.NumberRows, "Leyendo grid");
                    }
                Header = h;
                this.Filename = Filename;
                return true;
            }
            catch (Exception ex) { cBack?.Error("Grid", ex.Message); return false; }
        }

        internal static Grid FromValues(GridHeader h, double[,] v) => new Grid { Header = h, values = v, fileNodata = h.NodataValue };

        /// <summary>Writes the grid as an ESRI ASCII grid.</summary>
        public bool Save(string Filename, GridFileType GridFileType = GridFileType.UseExtension, ICallback cBack = null)
        {
            // GridFileType is ignored here, so the grid is always written as ASCII text. MapWinGIS
            // writes the format that GridFileType or the extension names.
            try
            {
                var h = Header;
                using (var w = new StreamWriter(Filename))
                {
                    w.WriteLine(string.Format(CultureInfo.InvariantCulture, "ncols {0}\nnrows {1}\nxllcenter {2}\nyllcenter {3}\ndx {4}\ndy {5}\nNODATA_value {6}",
                        h.NumberCols, h.NumberRows, h.XllCenter, h.YllCenter, h.dX, h.dY, h.NodataValue));
                    for (int r = 0; r < h.NumberRows; r++)
                        w.WriteLine(string.Join(" ", Enumerable.Range(0, h.NumberCols).Select(c => Value(c, r).ToString(CultureInfo.InvariantCulture))));
                }
                this.Filename = Filename;
                return true;
            }
            catch (Exception ex) { cBack?.Error("Grid", ex.Message); return false; }
        }

        public bool Close() { values = null; return true; }

        /// <summary>Height of a cell; outside the grid, or where the file holds no data, the header's NodataValue.</summary>
        public double Value(int Column, int Row)
        {
            if (values == null || Column < 0 || Row < 0 || Column >= Header.NumberCols || Row >= Header.NumberRows) return Header.NodataValue;
            var v = values[Row, Column];
            return v == fileNodata ? Header.NodataValue : v;
        }

        public void ProjToCell(double x, double y, out int Column, out int Row)
        {
            Column = (int)Math.Floor((x - Header.XllCenter) / Header.dX + 0.5);
            Row = Header.NumberRows - 1 - (int)Math.Floor((y - Header.YllCenter) / Header.dY + 0.5);
        }

        public void CellToProj(int Column, int Row, out double x, out double y)
        {
            x = Header.XllCenter + Column * Header.dX;
            y = Header.YllCenter + (Header.NumberRows - 1 - Row) * Header.dY;
        }

        IEnumerable<double> Data() => values == null ? Enumerable.Empty<double>() : values.Cast<double>().Where(v => v != fileNodata && v != Header.NodataValue);
        public double Minimum => Data().DefaultIfEmpty(Header.NodataValue).Min();
        public double Maximum => Data().DefaultIfEmpty(Header.NodataValue).Max();
        internal Extents Extents => Extents.Of(Header.XllCenter - Header.dX / 2, Header.YllCenter - Header.dY / 2,
            Header.XllCenter + (Header.NumberCols - 0.5) * Header.dX, Header.YllCenter + (Header.NumberRows - 0.5) * Header.dY);
    }

    public class GridColorScheme
    {
        static readonly Dictionary<PredefinedColorScheme, Color[]> Presets = new Dictionary<PredefinedColorScheme, Color[]>
        {
            { PredefinedColorScheme.FallLeaves, new[] { Color.FromArgb(0, 128, 0), Color.FromArgb(224, 224, 0), Color.FromArgb(128, 64, 0) } },
            { PredefinedColorScheme.SummerMountains, new[] { Color.FromArgb(0, 100, 0), Color.FromArgb(160, 140, 80), Color.White } },
            { PredefinedColorScheme.Desert, new[] { Color.FromArgb(255, 230, 160), Color.FromArgb(200, 120, 40) } },
            { PredefinedColorScheme.Glaciers, new[] { Color.FromArgb(70, 130, 180), Color.White } },
            { PredefinedColorScheme.Meadow, new[] { Color.FromArgb(60, 160, 60), Color.FromArgb(230, 230, 120) } },
            { PredefinedColorScheme.ValleyFires, new[] { Color.FromArgb(255, 200, 0), Color.FromArgb(160, 0, 0) } },
            { PredefinedColorScheme.DeadSea, new[] { Color.FromArgb(0, 60, 120), Color.FromArgb(200, 240, 255) } },
            { PredefinedColorScheme.Highway1, new[] { Color.FromArgb(40, 40, 40), Color.FromArgb(240, 240, 240) } },
        };
        Color[] ramp = Presets[PredefinedColorScheme.SummerMountains];
        public double LowValue { get; private set; }
        public double HighValue { get; private set; }

        public void UsePredefined(double LowValue, double HighValue, PredefinedColorScheme Preset = PredefinedColorScheme.SummerMountains)
        {
            this.LowValue = LowValue; this.HighValue = HighValue;
            ramp = Presets.TryGetValue(Preset, out var r) ? r : ramp;
        }

        internal Color GetColor(double value)
        {
            double t = HighValue > LowValue ? Math.Max(0, Math.Min(1, (value - LowValue) / (HighValue - LowValue))) : 0;
            double pos = t * (ramp.Length - 1);
            int i = Math.Min((int)pos, ramp.Length - 2);
            double f = pos - i;
            Color a = ramp[i], b = ramp[i + 1];
            return Color.FromArgb((int)(a.R + (b.R - a.R) * f), (int)(a.G + (b.G - a.G) * f), (int)(a.B + (b.B - a.B) * f));
        }
    }

    public interface IImage { System.Drawing.Image Picture { get; } }

    /// <summary>A bitmap placed on the map: dX/dY are the cell sizes and XllCenter/YllCenter the centre of the lower-left pixel.</summary>
    public class Image : IImage
    {
        public string Filename { get; private set; } = "";
        public string CdlgFilter => "Images (*.bmp;*.png;*.jpg;*.gif;*.tif)|*.bmp;*.png;*.jpg;*.gif;*.tif";
        public System.Drawing.Image Picture { get; internal set; }
        public double dX { get; set; } = 1;
        public double dY { get; set; } = 1;
        public double XllCenter { get; set; }
        public double YllCenter { get; set; }
        public int Width => Picture?.Width ?? 0;
        public int Height => Picture?.Height ?? 0;
        public bool AllowHillshade { get; set; }
        public bool SetToGrey { get; set; }
        public bool UseHistogram { get; set; }
        public tkInterpolationMode UpsamplingMode { get; set; }
        public tkInterpolationMode DownsamplingMode { get; set; }

        /// <summary>Loads the bitmap and places it by its world file (.pgw, .jgw, .bpw, .gfw, .tfw or .wld) when there is one.</summary>
        public bool Open(string ImageFileName, ImageType FileType = ImageType.USE_FILE_EXTENSION, bool InRam = true, ICallback cBack = null)
        {
            try
            {
                using (var src = System.Drawing.Image.FromStream(new MemoryStream(File.ReadAllBytes(ImageFileName)))) Picture = new Bitmap(src);
                Filename = ImageFileName;
                var ext = Path.GetExtension(ImageFileName);
                var world = new[] { ext.Length > 2 ? "." + ext[1] + ext[ext.Length - 1] + "w" : ".wld", ".wld" }.Select(e => Path.ChangeExtension(ImageFileName, e)).FirstOrDefault(File.Exists);
                if (world != null)
                {
                    var w = File.ReadAllLines(world).Where(l => l.Trim().Length > 0).Select(l => double.Parse(l.Trim(), CultureInfo.InvariantCulture)).ToArray();
                    dX = w[0]; dY = -w[3];
                    XllCenter = w[4]; YllCenter = w[5] - (Height - 1) * dY;
                }
                return true;
            }
            catch (Exception ex) { cBack?.Error("Image", ex.Message); return false; }
        }

        public bool Save(string newImgPath, bool WriteWorldFile = false, ImageType FileType = ImageType.USE_FILE_EXTENSION, ICallback cBack = null)
        {
            try
            {
                Picture.Save(newImgPath);
                if (WriteWorldFile)
                    File.WriteAllLines(Path.ChangeExtension(newImgPath, ".wld"), new[] { dX, 0, 0, -dY, XllCenter, YllCenter + (Height - 1) * dY }.Select(v => v.ToString(CultureInfo.InvariantCulture)));
                Filename = newImgPath;
                return true;
            }
            catch (Exception ex) { cBack?.Error("Image", ex.Message); return false; }
        }

        public bool Close() { Picture?.Dispose(); Picture = null; return true; }

        public void ProjectionToImage(double ProjX, double ProjY, out int ImageX, out int ImageY)
        {
            ImageX = (int)Math.Round((ProjX - XllCenter) / dX);
            ImageY = Height - 1 - (int)Math.Round((ProjY - YllCenter) / dY);
        }

        internal Extents Extents => Extents.Of(XllCenter - dX / 2, YllCenter - dY / 2, XllCenter + (Width - 0.5) * dX, YllCenter + (Height - 0.5) * dY);
    }

    public class ImageClass : Image { }

    public interface IUtils
    {
        Image GridToImage(Grid Grid, GridColorScheme ci, ICallback cBack = null);
        Grid GridMerge(object Grids, string MergeFilename, bool InRam = true, GridFileType GrdFileType = GridFileType.UseExtension, ICallback cBack = null);
        bool GenerateContour(string pszSrcFilename, string pszDstFilename, double dfInterval, double dfNoData, bool Is3D, object dblFLArray, ICallback cBack = null);
    }

    public class Utils : IUtils
    {
        /// <summary>Colours every cell of the grid by the scheme; no-data cells stay transparent.</summary>
        public Image GridToImage(Grid Grid, GridColorScheme ci, ICallback cBack = null)
        {
            var h = Grid.Header;
            var bmp = new Bitmap(Math.Max(1, h.NumberCols), Math.Max(1, h.NumberRows));
            for (int r = 0; r < h.NumberRows; r++)
            {
                for (int c = 0; c < h.NumberCols; c++)
                {
                    var v = Grid.Value(c, r);
                    bmp.SetPixel(c, r, v == h.NodataValue ? Color.Transparent : ci.GetColor(v));
                }
                if (cBack != null && r % 50 == 0) cBack.Progress("Utils", 100 * r / Math.Max(1, h.NumberRows), "Creando imagen");
            }
            return new Image { Picture = bmp, dX = h.dX, dY = h.dY, XllCenter = h.XllCenter, YllCenter = h.YllCenter };
        }

        /// <summary>One grid over the union of the given grids at the finest cell size; each cell takes the first grid's height that has one.</summary>
        public Grid GridMerge(object Grids, string MergeFilename, bool InRam = true, GridFileType GrdFileType = GridFileType.UseExtension, ICallback cBack = null)
        {
            var grids = ((System.Collections.IEnumerable)Grids).OfType<Grid>().ToList();
            if (grids.Count == 0) return null;
            var ext = grids.Select(g => g.Extents).ToList();
            double dx = grids.Min(g => g.Header.dX), dy = grids.Min(g => g.Header.dY);
            double x0 = ext.Min(e => e.xMin), y0 = ext.Min(e => e.yMin);
            var h = new GridHeader
            {
                dX = dx, dY = dy, XllCenter = x0 + dx / 2, YllCenter = y0 + dy / 2, NodataValue = -999,
                NumberCols = Math.Max(1, (int)Math.Round((ext.Max(e => e.xMax) - x0) / dx)),
                NumberRows = Math.Max(1, (int)Math.Round((ext.Max(e => e.yMax) - y0) / dy)),
            };
            var v = new double[h.NumberRows, h.NumberCols];
            var merged = Grid.FromValues(h, v);
            for (int r = 0; r < h.NumberRows; r++)
                for (int c = 0; c < h.NumberCols; c++)
                {
                    merged.CellToProj(c, r, out var x, out var y);
                    v[r, c] = h.NodataValue;
                    foreach (var g in grids)
                    {
                        g.ProjToCell(x, y, out var gc, out var gr);
                        var z = g.Value(gc, gr);
                        if (z != g.Header.NodataValue) { v[r, c] = z; break; }
                    }
                }
            if (!string.IsNullOrEmpty(MergeFilename)) merged.Save(MergeFilename, GrdFileType, cBack);
            return merged;
        }

        /// <summary>Contour lines of an ASCII grid (marching squares), written as a polyline shapefile, either every
        /// dfInterval or at the levels in dblFLArray.</summary>
        public bool GenerateContour(string pszSrcFilename, string pszDstFilename, double dfInterval, double dfNoData, bool Is3D, object dblFLArray, ICallback cBack = null)
        {
            // The source is read with Grid.Open, so this stub accepts only ESRI ASCII grids.
            // MapWinGIS hands contouring to GDAL and takes any raster GDAL can read.
            var g = new Grid();
            if (!g.Open(pszSrcFilename, GridDataType.UnknownDataType, true, GridFileType.UseExtension, cBack)) return false;
            var levels = (dblFLArray as System.Collections.IEnumerable)?.Cast<object>().Select(Convert.ToDouble).ToList() ?? new List<double>();
            if (levels.Count == 0 && dfInterval > 0)
                for (double l = Math.Ceiling(g.Minimum / dfInterval) * dfInterval; l <= g.Maximum; l += dfInterval) levels.Add(l);
            var sf = new Shapefile();
            sf.CreateNew("", ShpfileType.SHP_POLYLINE);
            var h = g.Header;
            foreach (var level in levels)
                for (int r = 0; r + 1 < h.NumberRows; r++)
                    for (int c = 0; c + 1 < h.NumberCols; c++)
                    {
                        var corners = new[] { (c, r), (c + 1, r), (c + 1, r + 1), (c, r + 1) };
                        var z = corners.Select(k => g.Value(k.Item1, k.Item2)).ToArray();
                        if (z.Any(v => v == h.NodataValue || v == dfNoData)) continue;
                        var cuts = new List<Point>();
                        for (int k = 0; k < 4; k++)
                        {
                            double za = z[k], zb = z[(k + 1) % 4];
                            if ((za < level) == (zb < level)) continue;
                            g.CellToProj(corners[k].Item1, corners[k].Item2, out var xa, out var ya);
                            g.CellToProj(corners[(k + 1) % 4].Item1, corners[(k + 1) % 4].Item2, out var xb, out var yb);
                            double t = (level - za) / (zb - za);
                            cuts.Add(new Point { x = xa + (xb - xa) * t, y = ya + (yb - ya) * t, Z = Is3D ? level : 0 });
                        }
                        for (int k = 0; k + 1 < cuts.Count; k += 2)
                        {
                            var s = new Shape();
                            s.Create(ShpfileType.SHP_POLYLINE);
                            s.InsertPoint(cuts[k], 0); s.InsertPoint(cuts[k + 1], 1);
                            sf.EditAddShape(s);
                        }
                    }
            return sf.SaveAs(pszDstFilename, cBack);
        }
    }

    public class UtilsClass : Utils { }

    /// <summary>Triangulated terrain made from a grid: a regular mesh of the grid's cells, thinned so that it stays under
    /// the requested number of triangles.</summary>
    public class Tin
    {
        internal readonly List<double[]> Vertices = new List<double[]>();
        internal readonly List<int[]> Triangles = new List<int[]>();
        public int NumVertices => Vertices.Count;
        public int NumTriangles => Triangles.Count;

        /// <summary>
        /// Deviation, SplitTest, STParam and MeshDivisions are ignored in this stub, whereas
        /// MapWinGIS uses them to refine its TIN. This stub only picks the smallest step for which
        /// 2 × (cols/step) × (rows/step) stays within MaximumTriangles. For a 100 × 100 grid with
        /// MaximumTriangles 5000, step 1 gives 20000 and step 2 gives 2 × 50 × 50 = 5000, so every
        /// second cell is used.
        /// </summary>
        public bool CreateNew(Grid Grid, double Deviation, SplitMethod SplitTest, double STParam, int MeshDivisions, int MaximumTriangles, ICallback cBack = null)
        {
            if (Grid == null) return false;
            Vertices.Clear(); Triangles.Clear();
            var h = Grid.Header;
            int step = 1;
            while (2.0 * (h.NumberCols / step) * (h.NumberRows / step) > Math.Max(2, MaximumTriangles)) step++;
            var index = new Dictionary<(int, int), int>();
            int Vertex(int c, int r)
            {
                if (index.TryGetValue((c, r), out var i)) return i;
                var z = Grid.Value(c, r);
                if (z == h.NodataValue) return -1;
                Grid.CellToProj(c, r, out var x, out var y);
                Vertices.Add(new[] { x, y, z });
                return index[(c, r)] = Vertices.Count - 1;
            }
            for (int r = 0; r + step < h.NumberRows; r += step)
            {
                for (int c = 0; c + step < h.NumberCols; c += step)
                {
                    int a = Vertex(c, r), b = Vertex(c + step, r), d = Vertex(c, r + step), e = Vertex(c + step, r + step);
                    if (a >= 0 && b >= 0 && d >= 0) Triangles.Add(new[] { a, b, d });
                    if (b >= 0 && e >= 0 && d >= 0) Triangles.Add(new[] { b, e, d });
                }
                cBack?.Progress("Tin", 100 * r / Math.Max(1, h.NumberRows), "Creando TIN");
            }
            return Triangles.Count > 0;
        }

        public bool Open(string TinFile, ICallback cBack = null) =>
            throw new NotSupportedException("This stand-in builds TINs from grids only; it reads no TIN files.");
    }
}
