// Small replacement for the online map (WMS 1.1.1) servers the GIS window reaches, which can't be reached here.
// It serves, on this machine only, every ESRI ASCII grid of a data folder as a layer: GetCapabilities lists them,
// GetMap draws the heights of the requested box (grey, low dark, high light) and GetFeatureInfo gives the
// coordinates and height of a pixel. Any other request gets a ServiceExceptionReport.
// Usage: mono SIGOnline.exe PORT DATA_FOLDER [SRS]   (the program's server list points at http://127.0.0.1:PORT/wms)
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using MapWinGIS;

namespace SIGOnline
{
    public static class Program
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

        public static void Main(string[] args)
        {
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + args[0] + "/");
            listener.Start();
            Console.WriteLine("SIGOnline listening on http://127.0.0.1:" + args[0] + "/wms");
            while (true)
            {
                var ctx = listener.GetContext();
                try { Answer(ctx, args[1], args.Length > 2 ? args[2] : "EPSG:25830"); }
                catch (Exception ex) { Send(ctx, "application/vnd.ogc.se_xml", Encoding.UTF8.GetBytes(Exception(ex.Message))); }
            }
        }

        static string Exception(string msg) => "<?xml version=\"1.0\"?><ServiceExceptionReport version=\"1.1.1\"><ServiceException>" + System.Security.SecurityElement.Escape(msg) + "</ServiceException></ServiceExceptionReport>";

        static void Send(HttpListenerContext ctx, string type, byte[] body)
        {
            ctx.Response.ContentType = type;
            ctx.Response.ContentLength64 = body.Length;
            ctx.Response.OutputStream.Write(body, 0, body.Length);
            ctx.Response.Close();
        }

        static Grid Layer(string folder, string name)
        {
            var file = Directory.GetFiles(folder, "*.asc").FirstOrDefault(f => Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase));
            var g = new Grid();
            if (file == null || !g.Open(file)) throw new ArgumentException("LayerNotDefined: " + name);
            return g;
        }

        static void Answer(HttpListenerContext ctx, string folder, string srs)
        {
            var q = ctx.Request.QueryString;
            string P(string k) => q.AllKeys.Where(x => x != null && x.Equals(k, StringComparison.OrdinalIgnoreCase)).Select(x => q[x]).FirstOrDefault() ?? "";
            if (!P("SERVICE").Equals("WMS", StringComparison.OrdinalIgnoreCase) && P("SERVICE") != "") throw new ArgumentException("Only WMS is served");
            var request = P("REQUEST").ToLowerInvariant();
            var url = "http://127.0.0.1:" + ctx.Request.Url.Port + ctx.Request.Url.AbsolutePath;
            if (request == "getcapabilities")
            {
                var sb = new StringBuilder("<?xml version=\"1.0\"?><WMT_MS_Capabilities version=\"1.1.1\"><Service><Name>OGC:WMS</Name><Title>SIGOnline</Title></Service><Capability>");
                sb.Append("<Request><GetMap><Format>image/png</Format><DCPType><HTTP><Get><OnlineResource xmlns:xlink=\"http://www.w3.org/1999/xlink\" xlink:href=\"" + url + "\"/></Get></HTTP></DCPType></GetMap></Request>");
                sb.Append("<Layer><Title>SIGOnline</Title><SRS>" + srs + "</SRS>");
                foreach (var file in Directory.GetFiles(folder, "*.asc").OrderBy(f => f))
                {
                    var g = new Grid();
                    if (!g.Open(file)) continue;
                    var h = g.Header;
                    var name = Path.GetFileNameWithoutExtension(file);
                    sb.AppendFormat(Inv, "<Layer queryable=\"1\"><Name>{0}</Name><Title>{0}</Title><SRS>{1}</SRS><BoundingBox SRS=\"{1}\" minx=\"{2}\" miny=\"{3}\" maxx=\"{4}\" maxy=\"{5}\"/></Layer>",
                        name, srs, h.XllCenter - h.dX / 2, h.YllCenter - h.dY / 2, h.XllCenter + (h.NumberCols - 0.5) * h.dX, h.YllCenter + (h.NumberRows - 0.5) * h.dY);
                }
                sb.Append("</Layer></Capability></WMT_MS_Capabilities>");
                Send(ctx, "application/vnd.ogc.wms_xml", Encoding.UTF8.GetBytes(sb.ToString()));
                return;
            }
            if (request != "getmap" && request != "getfeatureinfo") throw new ArgumentException("Request not served: " + request);
            var grid = Layer(folder, (request == "getmap" ? P("LAYERS") : P("QUERY_LAYERS")).Split(',')[0]);
            var box = P("BBOX").Split(',').Select(v => double.Parse(v, Inv)).ToArray();
            int width = int.Parse(P("WIDTH")), height = int.Parse(P("HEIGHT"));
            double X(double px) => box[0] + (px + 0.5) * (box[2] - box[0]) / width;
            double Y(double py) => box[3] - (py + 0.5) * (box[3] - box[1]) / height;
            double Z(double x, double y) { grid.ProjToCell(x, y, out var c, out var r); return grid.Value(c, r); }
            if (request == "getfeatureinfo")
            {
                double x = X(int.Parse(P("X"))), y = Y(int.Parse(P("Y")));
                Send(ctx, "application/vnd.ogc.gml", Encoding.UTF8.GetBytes(string.Format(Inv,
                    "<?xml version=\"1.0\"?><msGMLOutput><layer><feature><Coordenada_X>{0}</Coordenada_X><Coordenada_Y>{1}</Coordenada_Y><Altitud_m>{2}</Altitud_m></feature></layer></msGMLOutput>", x, y, Z(x, y))));
                return;
            }
            double min = grid.Minimum, max = grid.Maximum;
            using (var bmp = new Bitmap(width, height))
            using (var ms = new MemoryStream())
            {
                for (int py = 0; py < height; py++)
                    for (int px = 0; px < width; px++)
                    {
                        var z = Z(X(px), Y(py));
                        int v = max > min ? (int)(40 + 215 * (z - min) / (max - min)) : 128;
                        bmp.SetPixel(px, py, z == grid.Header.NodataValue ? Color.Transparent : Color.FromArgb(v, v, v));
                    }
                bmp.Save(ms, ImageFormat.Png);
                Send(ctx, "image/png", ms.ToArray());
            }
        }
    }
}
