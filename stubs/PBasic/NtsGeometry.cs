// Stand-in helper: converts the PBasic geometries to and from NetTopologySuite geometries.
using System;
using System.Collections.Generic;
using System.Linq;
using NetTopologySuite.Geometries;

namespace PBasic
{
    // Text points become points; arcs become lines of 2-degree steps. Back from NTS: a polygon with holes
    // becomes a BoundaryGeometry, a multi-part geometry a GeometryCollection (one part: the part itself).
    public static class NtsGeometry
    {
        public static readonly GeometryFactory Factory = new GeometryFactory();

        // A storage blob (GeometryBlob format) as a NetTopologySuite geometry.
        public static Geometry FromBlob(byte[] blob) => ToNts(GeometryBlob.FromBytes(blob));

        public static Geometry ToNts(object geometry)
        {
            var f = Factory;
            switch (geometry)
            {
                case PointGeometry p: return f.CreatePoint(C(p.Origin));
                case TextPointGeometry t: return f.CreatePoint(C(t.Origin));
                case LineGeometry l: return f.CreateLineString(new[] { C(l.Start), C(l.End) });
                case PolylineGeometry l: { var cs = Cs(l.Points, false); return cs.Length < 2 ? f.CreateLineString() : f.CreateLineString(cs); }
                case PolygonGeometry p: { var cs = Cs(p.Points, true); return cs.Length < 4 ? f.CreatePolygon() : f.CreatePolygon(cs); }
                case BoundaryGeometry b:
                    {
                        var holes = new List<LinearRing>();
                        for (int i = 1; i <= b.Holes.Count; i++) holes.Add(((Polygon)ToNts(b.Holes[i])).Shell);
                        return f.CreatePolygon(((Polygon)ToNts(b.Exterior)).Shell, holes.ToArray());
                    }
                case ArcGeometryClass a:
                    {
                        a.Circle(out double cx, out double cy, out double a0, out double sweep);
                        int n = Math.Max(2, (int)Math.Ceiling(Math.Abs(sweep) / (Math.PI / 90)));
                        double r = Math.Abs(a.Radius);
                        var cs = Enumerable.Range(0, n + 1).Select(i => new CoordinateZ(cx + r * Math.Cos(a0 + sweep * i / n), cy + r * Math.Sin(a0 + sweep * i / n), a.Start.Z)).ToArray<Coordinate>();
                        cs[0] = C(a.Start); cs[n] = C(a.End);
                        return f.CreateLineString(cs);
                    }
                case GeometryCollection c:
                    {
                        var parts = new List<Geometry>();
                        for (int i = 1; i <= c.Count; i++) parts.Add(ToNts(c[i]));
                        return f.BuildGeometry(parts);
                    }
                default: throw new ArgumentException("Not a geometry: " + geometry?.GetType().Name);
            }
        }

        public static object FromNts(Geometry g)
        {
            switch (g)
            {
                case Point p: return new PointGeometryClass { Origin = P(p.Coordinate) };
                case LineString l: { var r = new PolylineGeometryClass(); Add(r.Points, l.Coordinates); return r; }
                case Polygon p:
                    {
                        var ext = new PolygonGeometryClass();
                        Add(ext.Points, p.Shell.Coordinates);
                        if (p.NumInteriorRings == 0) return ext;
                        var b = new BoundaryGeometryClass { Exterior = ext };
                        foreach (var h in p.Holes) { var hp = new PolygonGeometryClass(); Add(hp.Points, h.Coordinates); b.Holes.Add(hp); }
                        return b;
                    }
                default:
                    {
                        if (g.NumGeometries == 1) return FromNts(g.GetGeometryN(0));
                        var c = new GeometryCollectionClass();
                        for (int i = 0; i < g.NumGeometries; i++) c.Add(FromNts(g.GetGeometryN(i)));
                        return c;
                    }
            }
        }

        static Coordinate C(point p) => new CoordinateZ(p.X, p.Y, p.Z);
        static point P(Coordinate c) => new pointClass { X = c.X, Y = c.Y, Z = double.IsNaN(c.Z) ? 0 : c.Z };
        static void Add(Points ps, Coordinate[] cs) { foreach (var c in cs) ps.Add(P(c)); }

        static Coordinate[] Cs(Points ps, bool ring)
        {
            var cs = new List<Coordinate>();
            for (int i = 1; i <= ps.Count; i++) cs.Add(C(ps[i]));
            if (ring && cs.Count > 0 && !cs[0].Equals2D(cs[cs.Count - 1])) cs.Add(cs[0].Copy());
            return cs.ToArray();
        }
    }
}
