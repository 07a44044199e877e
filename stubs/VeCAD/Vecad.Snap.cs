// Part of the stand-in for the CAD drawing control: object snaps. With a snap command in force
// (Execute 401 to 410), the drawing point of a mouse event moves to the nearest point of that kind on
// the visible entities within 8 pixels: vertices (point, end point, grip), segment midpoints, arc
// centres, the nearest point on a line (nearest, tangent), crossings of two segments (intersection),
// or the foot of the perpendicular from the first point of the command under way (perpendicular).
using System;
using System.Collections.Generic;
using System.Linq;

namespace VeCADStandIn
{
    public partial class Vecad
    {
        private double[] Snap(int px, int py)
        {
            double x = ToDwgX(px), y = ToDwgY(py), reach = 8 * viewScale;
            if (snap == 0 || snap == 410) return new[] { x, y };
            var near = dwg.ModelEntities().Where(e => e.Visible && dwg.Distance(e, x, y) <= reach).ToList();
            var segments = near.Where(e => e.Type != Text && e.Type != MText).Where(e => e.Type != Insert).SelectMany(Drawing.Segments).ToList();
            var candidates = new List<double[]>();
            switch (snap)
            {
                case 401: case 402: case 409:
                    foreach (var e in near)
                        if (e.Type == Arc) { if (e.ArcKind == 2) candidates.AddRange(new[] { Drawing.ArcPoint(e, e.Start), Drawing.ArcPoint(e, e.End) }); }
                        else candidates.AddRange(e.Points);
                    break;
                case 403:
                    candidates.AddRange(near.Where(e => e.Type == Line || e.Type == Polyline).SelectMany(Drawing.Segments).Select(s => Lerp(s[0], s[1], 0.5)));
                    break;
                case 404:
                    candidates.AddRange(near.Where(e => e.Type == Arc).Select(e => e.Points[0]));
                    break;
                case 406:
                    for (int i = 0; i < segments.Count; i++)
                        for (int j = i + 1; j < segments.Count; j++)
                        {
                            double t = Crossing(segments[i][0], segments[i][1], segments[j][0], segments[j][1]);
                            if (t >= 0) candidates.Add(Lerp(segments[i][0], segments[i][1], t));
                        }
                    break;
                case 407:
                    if (commandPoints.Count > 0)
                    {
                        var from = commandPoints[0];
                        candidates.AddRange(segments.Select(s => Lerp(s[0], s[1], Foot(s[0], s[1], from[0], from[1]))));
                        break;
                    }
                    goto default;
                default:
                    candidates.AddRange(segments.Select(s => Lerp(s[0], s[1], Foot(s[0], s[1], x, y))));
                    break;
            }
            var best = candidates.Where(p => Math.Abs(p[0] - x) <= reach && Math.Abs(p[1] - y) <= reach)
                .OrderBy(p => (p[0] - x) * (p[0] - x) + (p[1] - y) * (p[1] - y)).FirstOrDefault();
            return best != null ? new[] { best[0], best[1] } : new[] { x, y };
        }

        /// <summary>Fraction along a-b of the point nearest (x, y), kept on the segment.</summary>
        private static double Foot(double[] a, double[] b, double x, double y) => Near(a, b, x, y).Item2;
    }
}
