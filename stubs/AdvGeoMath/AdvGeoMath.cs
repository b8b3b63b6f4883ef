// Stand-in for GeoMedia's AdvGeoMath library (advanced geometry computations), backed by NetTopologySuite.
using System;
using System.Linq;
using System.Runtime.InteropServices;
using NetTopologySuite.Algorithm;
using NetTopologySuite.Geometries;
using NetTopologySuite.Operation.Buffer;
using NetTopologySuite.Operation.Polygonize;
using PBasic;

namespace AdvGeoMath
{
    [CoClass(typeof(pointClass))]
    public interface point : PBasic.point { }
    public class pointClass : PBasic.pointClass, point { }

    public class AdvGeoMathService
    {
        public double PositionalTolerance { get; set; } = 0.001;

        static Coordinate C(PBasic.point p) => new Coordinate(p.X, p.Y);

        public bool PointsAreEqual(PBasic.point p1, PBasic.point p2) => C(p1).Distance(C(p2)) <= PositionalTolerance;

        public bool PointOnSegment(PBasic.point start, PBasic.point end, PBasic.point p) =>
            DistanceComputer.PointToSegment(C(p), C(start), C(end)) <= PositionalTolerance;

        // 1 inside, 0 on the ring (within tolerance), -1 outside.
        public int PointInPolygon(PBasic.point p, Points ring)
        {
            var cs = Enumerable.Range(1, ring.Count).Select(i => C(ring[i])).ToList();
            if (cs.Count > 0 && !cs[0].Equals2D(cs[cs.Count - 1])) cs.Add(cs[0]);
            for (int i = 0; i + 1 < cs.Count; i++)
                if (DistanceComputer.PointToSegment(C(p), cs[i], cs[i + 1]) <= PositionalTolerance) return 0;
            return cs.Count > 3 && PointLocation.LocateInRing(C(p), cs.ToArray()) == Location.Interior ? 1 : -1;
        }

        // Lower-left and upper-right corners of the geometry's extent.
        public void GetRange(object geometry, ref PBasic.point lowerLeft, ref PBasic.point upperRight)
        {
            var e = NtsGeometry.ToNts(geometry).EnvelopeInternal;
            if (lowerLeft == null) lowerLeft = new pointClass();
            if (upperRight == null) upperRight = new pointClass();
            lowerLeft.X = e.MinX; lowerLeft.Y = e.MinY; upperRight.X = e.MaxX; upperRight.Y = e.MaxY;
        }

        // Intersections of two arcs: type 0 none, 1 one point (touching), 2 two points.
        public void ArcIntersectArc(ArcGeometry arc1, ArcGeometry arc2, out PBasic.point p1, out PBasic.point p2, out int type)
        {
            var a = (ArcGeometryClass)arc1; var b = (ArcGeometryClass)arc2;
            a.Circle(out double x1, out double y1, out double a1, out double s1);
            b.Circle(out double x2, out double y2, out double a2, out double s2);
            double r1 = Math.Abs(a.Radius), r2 = Math.Abs(b.Radius), dx = x2 - x1, dy = y2 - y1, d = Math.Sqrt(dx * dx + dy * dy), tol = PositionalTolerance;
            p1 = p2 = null; type = 0;
            if (d < tol || d > r1 + r2 + tol || d < Math.Abs(r1 - r2) - tol) return;
            double m = (r1 * r1 - r2 * r2 + d * d) / (2 * d), h = Math.Sqrt(Math.Max(0, r1 * r1 - m * m));
            if (Math.Abs(d - r1 - r2) <= tol || Math.Abs(d - Math.Abs(r1 - r2)) <= tol) h = 0;
            double mx = x1 + m * dx / d, my = y1 + m * dy / d;
            foreach (var sign in h == 0 ? new[] { 0 } : new[] { 1, -1 })
            {
                double px = mx - sign * h * dy / d, py = my + sign * h * dx / d;
                if (!OnArc(x1, y1, a1, s1, px, py) || !OnArc(x2, y2, a2, s2, px, py)) continue;
                var q = new pointClass { X = px, Y = py, Z = a.Start.Z };
                if (type++ == 0) p1 = q; else p2 = q;
            }
        }

        static bool OnArc(double cx, double cy, double a0, double sweep, double px, double py)
        {
            double t = Math.Atan2(py - cy, px - cx) - a0, tp = 2 * Math.PI;
            t = ((sweep >= 0 ? t : -t) % tp + tp) % tp;
            return t <= Math.Abs(sweep) + 1e-9 || t >= tp - 1e-9;
        }

        // Parallel copy at the distance, on the side of refPoint (none: left of a line, outward of an area).
        // A line or polyline gives a PolylineGeometry; an area gives an area, and throws if the copy collapses.
        public void CopyGeometryParallel(object geometry, PBasic.point refPoint, double distance, out object copy)
        {
            var g = NtsGeometry.ToNts(geometry);
            var bp = new BufferParameters { JoinStyle = JoinStyle.Mitre, MitreLimit = 10 };
            Coordinate q = refPoint == null ? null : C(refPoint);
            if (g is Polygon)
            {
                var r = g.Buffer(q != null && g.Contains(g.Factory.CreatePoint(q)) ? -distance : distance, bp);
                if (!(r is Polygon) || r.IsEmpty) throw new InvalidOperationException("The parallel copy collapses.");
                copy = NtsGeometry.FromNts(r);
                return;
            }
            var cs = g.Coordinates;
            int side = 1;
            if (q != null)
            {
                int k = Enumerable.Range(0, cs.Length - 1).OrderBy(i => DistanceComputer.PointToSegment(q, cs[i], cs[i + 1])).First();
                side = Orientation.Index(cs[k], cs[k + 1], q) == OrientationIndex.Clockwise ? -1 : 1;
            }
            copy = NtsGeometry.FromNts(new OffsetCurve(g, side * distance, bp).GetCurve());
        }

        // Splits an area by a line whose ends lie on its boundary into two areas; part1 lies left of the
        // line's first segment. Throws unless the line cuts the area into exactly two parts.
        public void BreakPolygonGeometryWithLinear(object polygon, object linear, out object part1, out object part2)
        {
            var poly = NtsGeometry.ToNts(polygon);
            var cs = NtsGeometry.ToNts(linear).Coordinates.Select(c => new Coordinate(c.X, c.Y)).ToArray();
            int n = cs.Length - 1;
            cs[0] = Extend(cs[1], cs[0]); cs[n] = Extend(cs[n - 1], cs[n]);
            var pz = new Polygonizer();
            pz.Add(poly.Boundary.Union(poly.Factory.CreateLineString(cs)));
            var parts = pz.GetPolygons().Where(f => poly.Contains(f.InteriorPoint)).ToList();
            if (parts.Count != 2) throw new InvalidOperationException("The line does not split the area in two.");
            double dx = cs[1].X - cs[0].X, dy = cs[1].Y - cs[0].Y;
            var probe = poly.Factory.CreatePoint(new Coordinate((cs[0].X + cs[1].X) / 2 - dy * 1e-6, (cs[0].Y + cs[1].Y) / 2 + dx * 1e-6));
            parts = parts.OrderBy(f => f.Distance(probe)).ToList();
            part1 = NtsGeometry.FromNts(parts[0]);
            part2 = NtsGeometry.FromNts(parts[1]);
        }

        // Moves an end of the line outward by the tolerance so that an end lying on the boundary crosses it.
        Coordinate Extend(Coordinate from, Coordinate end)
        {
            double d = from.Distance(end);
            return d == 0 ? end : new Coordinate(end.X + (end.X - from.X) / d * PositionalTolerance, end.Y + (end.Y - from.Y) / d * PositionalTolerance);
        }
    }
}
