// Stand-in for GeoMedia's geometry storage format: the stand-ins' own plain binary blob.
using System;
using System.IO;

namespace PBasic
{
    // A blob is the geometry's Type name followed by its values (doubles as written, so a round trip is exact).
    public static class GeometryBlob
    {
        /// <summary>
        /// Blobs use this class's own layout (a type name, then the values), not GeoMedia's stored
        /// geometry format, so a blob GeoMedia itself wrote is not read back as a geometry here.
        /// </summary>
        public static byte[] ToBytes(object geometry)
        {
            if (geometry == null) return null;
            var ms = new MemoryStream();
            using (var w = new BinaryWriter(ms)) Write(w, geometry);
            return ms.ToArray();
        }

        public static object FromBytes(byte[] blob)
        {
            if (blob == null) return null;
            using (var r = new BinaryReader(new MemoryStream(blob))) return Read(r);
        }

        static void Write(BinaryWriter w, object g)
        {
            switch (g)
            {
                case PointGeometry p: w.Write("PointGeometry"); Pt(w, p.Origin); break;
                case TextPointGeometry t: w.Write("TextPointGeometry"); Pt(w, t.Origin); w.Write(t.Alignment); w.Write(t.Text ?? ""); break;
                case LineGeometry l: w.Write("LineGeometry"); Pt(w, l.Start); Pt(w, l.End); break;
                case PolylineGeometry l: w.Write("PolylineGeometry"); Pts(w, l.Points); break;
                case PolygonGeometry p: w.Write("PolygonGeometry"); Pts(w, p.Points); break;
                case BoundaryGeometry b: w.Write("BoundaryGeometry"); Write(w, b.Exterior); Write(w, b.Holes); break;
                case ArcGeometry a:
                    w.Write("ArcGeometry"); Pt(w, a.Start); Pt(w, a.End);
                    w.Write(a.Normal.I); w.Write(a.Normal.J); w.Write(a.Normal.K); w.Write(a.Radius); w.Write(a.GreaterThanPi); break;
                case GeometryCollection c:
                    w.Write("GeometryCollection"); w.Write(c.Count);
                    for (int i = 1; i <= c.Count; i++) Write(w, c[i]);
                    break;
                default: throw new ArgumentException("Not a geometry: " + g?.GetType().Name);
            }
        }

        static object Read(BinaryReader r)
        {
            switch (r.ReadString())
            {
                case "PointGeometry": return new PointGeometryClass { Origin = Pt(r) };
                case "TextPointGeometry": return new TextPointGeometryClass { Origin = Pt(r), Alignment = r.ReadInt32(), Text = r.ReadString() };
                case "LineGeometry": return new LineGeometryClass { Start = Pt(r), End = Pt(r) };
                case "PolylineGeometry": { var g = new PolylineGeometryClass(); Pts(r, g.Points); return g; }
                case "PolygonGeometry": { var g = new PolygonGeometryClass(); Pts(r, g.Points); return g; }
                case "BoundaryGeometry":
                    {
                        var g = new BoundaryGeometryClass { Exterior = Read(r) };
                        var holes = (GeometryCollection)Read(r);
                        for (int i = 1; i <= holes.Count; i++) g.Holes.Add(holes[i]);
                        return g;
                    }
                case "ArcGeometry":
                    {
                        var g = new ArcGeometryClass { Start = Pt(r), End = Pt(r) };
                        g.Normal.I = r.ReadDouble(); g.Normal.J = r.ReadDouble(); g.Normal.K = r.ReadDouble();
                        g.Radius = r.ReadDouble(); g.GreaterThanPi = r.ReadBoolean();
                        return g;
                    }
                case "GeometryCollection":
                    {
                        var g = new GeometryCollectionClass();
                        for (int i = r.ReadInt32(); i > 0; i--) g.Add(Read(r));
                        return g;
                    }
                default: throw new InvalidDataException("Not a geometry blob");
            }
        }

        static void Pt(BinaryWriter w, point p) { w.Write(p.X); w.Write(p.Y); w.Write(p.Z); }
        static point Pt(BinaryReader r) => new pointClass { X = r.ReadDouble(), Y = r.ReadDouble(), Z = r.ReadDouble() };
        static void Pts(BinaryWriter w, Points ps) { w.Write(ps.Count); for (int i = 1; i <= ps.Count; i++) Pt(w, ps[i]); }
        static void Pts(BinaryReader r, Points ps) { for (int i = r.ReadInt32(); i > 0; i--) ps.Add(Pt(r)); }
    }
}
