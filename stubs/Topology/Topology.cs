// Stand-in for GeoMedia's Topology library (topology of input features, merges and overlays), backed by NetTopologySuite.
using System.Collections.Generic;
using System.Linq;
using NetTopologySuite.Geometries;
using NetTopologySuite.Operation.Linemerge;
using NetTopologySuite.Operation.OverlayNG;
using NetTopologySuite.Operation.Polygonize;
using NetTopologySuite.Operation.Overlay;
using NetTopologySuite.Precision;
using PBasic;
using Blob = PBasic.GeometryBlob;

namespace Topology
{
    // Input groups of features; a feature is the geometry of its blobs (GeometryBlob format). Group numbers start at 1.
    // Coordinates closer than the tolerance are merged (snap-rounding to a grid of that size).
    public class TopoFactory
    {
        List<List<Geometry>> groups = new List<List<Geometry>>();
        List<Geometry> parts;

        public int BeginInputGroup() { groups.Add(new List<Geometry>()); return groups.Count; }
        public void EndInputGroup() { }
        public void BeginInputFeature() => parts = new List<Geometry>();
        public void AddGeometryBlob(object blob) => parts.Add(NtsGeometry.FromBlob((byte[])blob));
        public void EndInputFeature() => groups[groups.Count - 1].Add(NtsGeometry.Factory.BuildGeometry(parts));
        public void ClearAll() => groups = new List<List<Geometry>>();

        // The two outputs (status values of the real library) are unused by the program and returned as 0.
        public TopoSystem Build(double tolerance, int maxIterations, out int status1, out int status2)
        {
            status1 = status2 = 0;
            return new TopoSystem(groups, tolerance);
        }

        // The union of the group's features, one result per connected part.
        public SpatialUnions GetMergedFeatures(int group, double tolerance, int maxIterations, out int status1, out int status2)
        {
            status1 = status2 = 0;
            return new SpatialUnions(Topo.Parts(UnaryUnionNG.Union(groups[group - 1], Topo.Pm(tolerance))));
        }

        // Pairs of features, one from each group, whose interiors overlap; the mask is not interpreted.
        public SpatialRelations GetSpatialRelations(int group1, int group2, int mask, double tolerance)
        {
            var pm = Topo.Pm(tolerance);
            var r = new List<Geometry>();
            foreach (var a in groups[group1 - 1].Select(g => GeometryPrecisionReducer.Reduce(g, pm)))
                foreach (var b in groups[group2 - 1].Select(g => GeometryPrecisionReducer.Reduce(g, pm)))
                    if (a.Relate(b, "T********")) r.Add(OverlayNG.Overlay(a, b, SpatialFunction.Intersection, pm));
            return new SpatialRelations(r);
        }
    }

    // Nodes: ends of the noded edges of all features' outlines; faces: the areas those edges enclose.
    public class TopoSystem
    {
        readonly List<List<Geometry>> groups;
        readonly PrecisionModel pm;
        readonly List<Geometry> lines, faces;
        readonly List<TopoNode> nodes = new List<TopoNode>();

        internal TopoSystem(List<List<Geometry>> groups, double tolerance)
        {
            this.groups = groups;
            pm = Topo.Pm(tolerance);
            lines = groups.SelectMany(g => g).Select(f => f.Dimension == Dimension.Surface ? f.Boundary : f).ToList();
            var noded = UnaryUnionNG.Union(lines, pm);
            var pz = new Polygonizer();
            pz.Add(noded);
            faces = pz.GetPolygons().ToList();
            var lm = new LineMerger();
            lm.Add(noded);
            foreach (var c in lm.GetMergedLineStrings().Cast<LineString>().SelectMany(l => new[] { l.StartPoint, l.EndPoint }).Select(p => p.Coordinate).Distinct())
            {
                var p = noded.Factory.CreatePoint(c);
                nodes.Add(new TopoNode(p, lines.Count(l => l.Distance(p) <= tolerance)));
            }
        }

        public int NodeCount => nodes.Count;
        public TopoNode GetNode(int index) => nodes[index - 1];
        public int FaceCount => faces.Count;
        public TopoFace GetFace(int index) => new TopoFace(faces[index - 1]);

        Geometry Union(IEnumerable<Geometry> features) => UnaryUnionNG.Union(features, NtsGeometry.Factory, pm);

        // Where the two groups' features overlap; the mask is not interpreted.
        public SpatialIntersections GetSpatialIntersections(int group1, int group2, int mask) =>
            new SpatialIntersections(Topo.Parts(OverlayNG.Overlay(Union(groups[group1 - 1]), Union(groups[group2 - 1]), SpatialFunction.Intersection, pm)));

        // The other groups' features less the given group's.
        public SpatialDifferences GetSpatialDifferences(int group) =>
            new SpatialDifferences(Topo.Parts(OverlayNG.Overlay(Union(groups.Where((g, i) => i != group - 1).SelectMany(g => g)), Union(groups[group - 1]), SpatialFunction.Difference, pm)));
    }

    public class TopoNode
    {
        readonly Point p;
        internal TopoNode(Point p, int featureCount) { this.p = p; FeatureCount = featureCount; }
        public int FeatureCount { get; }
        public byte[] GeometryBlob => Blob.ToBytes(NtsGeometry.FromNts(p));
    }

    public class TopoFace
    {
        readonly Geometry g;
        internal TopoFace(Geometry g) => this.g = g;
        public byte[] GeometryBlob => Blob.ToBytes(NtsGeometry.FromNts(g));
        public void GetCentroid(out double x, out double y, out double z) { var c = g.Centroid; x = c.X; y = c.Y; z = 0; }
    }

    // A result set of geometries with a current one (MoveFirst) read as GeometryBlob.
    public abstract class SpatialResults
    {
        readonly List<Geometry> items;
        int pos;
        internal SpatialResults(List<Geometry> items) => this.items = items;
        public int Count => items.Count;
        public void MoveFirst() => pos = 0;
        public byte[] GeometryBlob => Blob.ToBytes(NtsGeometry.FromNts(items[pos]));
    }
    public class SpatialUnions : SpatialResults { internal SpatialUnions(List<Geometry> r) : base(r) { } }
    public class SpatialIntersections : SpatialResults { internal SpatialIntersections(List<Geometry> r) : base(r) { } }
    public class SpatialDifferences : SpatialResults { internal SpatialDifferences(List<Geometry> r) : base(r) { } }
    public class SpatialRelations : SpatialResults { internal SpatialRelations(List<Geometry> r) : base(r) { } }

    static class Topo
    {
        internal static PrecisionModel Pm(double tolerance) => tolerance > 0 ? new PrecisionModel(1 / tolerance) : new PrecisionModel();

        // The parts of the result's highest dimension.
        internal static List<Geometry> Parts(Geometry g) =>
            Enumerable.Range(0, g.NumGeometries).Select(g.GetGeometryN).Where(p => !p.IsEmpty && p.Dimension == g.Dimension).ToList();
    }
}
