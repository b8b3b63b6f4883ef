// Stand-in for GeoMedia's PClient map services: geometries shown on a map view (edit), digitized point by point (digitize), snapping.
using System;
using System.Collections.Generic;
using PBasic;

namespace PClient
{
    // The services' geometries are drawn by the map view they name (PBasic.IMapViewStandIn); each change redraws it.
    public abstract class MapGraphicsStandIn : IMapGraphics
    {
        object mapView;
        /// <summary>
        /// A change of map view redraws the old one as well; only map views implementing
        /// IMapViewStandIn draw these graphics.
        /// </summary>
        public object MapView { get => mapView; set { var old = mapView as IMapViewStandIn; mapView = value; old?.Redraw(this); Redraw(); } }
        public abstract IEnumerable<KeyValuePair<object, object>> Graphics { get; }
        protected void Redraw() => (mapView as IMapViewStandIn)?.Redraw(this);
    }

    // Keeps a copy of each geometry appended (1-based).
    public class GeometryEditServiceStandIn : MapGraphicsStandIn, GeometryEditService
    {
        readonly List<KeyValuePair<object, object>> list = new List<KeyValuePair<object, object>>();
        public override IEnumerable<KeyValuePair<object, object>> Graphics => list;
        public int GeometryCount => list.Count;

        public int AppendGeometry(object Geometry, object geometryStyle, object keyPointStyle)
        {
            // Stores a copy made through GeometryBlob, so only PBasic geometries can be appended;
            // keyPointStyle is ignored.
            list.Add(new KeyValuePair<object, object>(GeometryBlob.FromBytes(GeometryBlob.ToBytes(Geometry)), geometryStyle));
            Redraw();
            return list.Count;
        }
        public void RemoveGeometry(object Item) { list.RemoveAt(Convert.ToInt32(Item) - 1); Redraw(); }
        public void RemoveAllGeometries() { list.Clear(); Redraw(); }

        /// <summary>
        /// This and the edit members below throw NotImplementedException, covering GetGeometry, key
        /// points, vertex edits, moves, rotations and map view lists.
        /// </summary>
        object _DGMGeometryEditService.GetGeometry(int index) => throw new NotImplementedException();
        void _DGMGeometryEditService.BeginMove(point point) => throw new NotImplementedException();
        void _DGMGeometryEditService.Move(point point) => throw new NotImplementedException();
        void _DGMGeometryEditService.EndMove(point point) => throw new NotImplementedException();
        void _DGMGeometryEditService.CancelMove() => throw new NotImplementedException();
        void _DGMGeometryEditService.SelectKeypoint(object Item, int keypoint, object keyPointStyle) => throw new NotImplementedException();
        void _DGMGeometryEditService.SelectAllKeypoints(object Item, object keyPointStyle) => throw new NotImplementedException();
        void _DGMGeometryEditService.UnSelectKeypoint(object Item, int keypoint) => throw new NotImplementedException();
        void _DGMGeometryEditService.UnSelectAllKeypoints(object Item) => throw new NotImplementedException();
        void _DGMGeometryEditService.SetKeypointStyle(object Item, int keypointType, object style) => throw new NotImplementedException();
        bool _DGMGeometryEditService.IsKeypointSelected(object Item, int keypoint) => throw new NotImplementedException();
        bool _DGMGeometryEditService.IsEditable(object Item, short action) => throw new NotImplementedException();
        void _DGMGeometryEditService.InsertVertexBefore(object Item, int vertex, point point) => throw new NotImplementedException();
        void _DGMGeometryEditService.InsertVertexAfter(object Item, int vertex, point point) => throw new NotImplementedException();
        void _DGMGeometryEditService.DeleteVertex(object Item, int vertex) => throw new NotImplementedException();
        void _DGMGeometryEditService.DeleteSelectedVertices(object Item) => throw new NotImplementedException();
        void _DGMGeometryEditService.BeginRotate(point point, point origin) => throw new NotImplementedException();
        void _DGMGeometryEditService.Rotate(point point) => throw new NotImplementedException();
        void _DGMGeometryEditService.EndRotate(point point) => throw new NotImplementedException();
        void _DGMGeometryEditService.CancelRotate() => throw new NotImplementedException();
        int _DGMGeometryEditService.keypointType(object Item, int keypoint) => throw new NotImplementedException();
        void _DGMGeometryEditService.AddMapView(object newValue) => throw new NotImplementedException();
        void _DGMGeometryEditService.RemoveMapView(object newValue) => throw new NotImplementedException();
    }

    // Polylines and polygons built point by point (1-based; Item omitted means the last geometry). The dynamic point is
    // drawn as the next vertex, each vertex with the key point style.
    public class GeometryDigitizeServiceStandIn : MapGraphicsStandIn, GeometryDigitizeService
    {
        class Digitized { public object Geometry, Style, KeyPointStyle; public point Dynamic; }
        readonly List<Digitized> list = new List<Digitized>();

        Digitized At(object item) => list[(item is int i ? i : list.Count) - 1];
        /// <summary>
        /// Only polyline and polygon geometries can be digitized; any other geometry throws.
        /// </summary>
        static Points PointsOf(object g) => (g as PolylineGeometry)?.Points ?? ((PolygonGeometry)g).Points;

        public int AppendGeometry(object Geometry, object geometryStyle, object keyPointStyle, object isEmpty)
        {
            // The geometry is kept by reference, so appended points change the caller's object;
            // isEmpty is ignored.
            list.Add(new Digitized { Geometry = Geometry, Style = geometryStyle, KeyPointStyle = keyPointStyle is System.Reflection.Missing ? null : keyPointStyle });
            Redraw();
            return list.Count;
        }
        public object GetGeometry(int index) => list[index - 1].Geometry;
        public void AppendPoint(point point, object Item) { PointsOf(At(Item).Geometry).Add(point); Redraw(); }
        public void DynamicPoint(point point, object Item) { At(Item).Dynamic = new pointClass { X = point.X, Y = point.Y, Z = point.Z }; Redraw(); }
        public void RemoveLastPoint(object Item)
        {
            var ps = PointsOf(At(Item).Geometry);
            if (ps.Count > 0) ps.Remove(ps.Count);
            Redraw();
        }
        public void RemoveAllPoints(object Item)
        {
            var ps = PointsOf(At(Item).Geometry);
            while (ps.Count > 0) ps.Remove(ps.Count);
            Redraw();
        }
        public void RemoveAllGeometries() { list.Clear(); Redraw(); }
        /// <summary>
        /// The dynamic point is not counted: a polygon needs 3 vertices, a polyline 2.
        /// </summary>
        public bool IsGeometryValid(object Item) => PointsOf(At(Item).Geometry).Count >= (At(Item).Geometry is PolygonGeometry ? 3 : 2);

        public override IEnumerable<KeyValuePair<object, object>> Graphics
        {
            get
            {
                foreach (var d in list)
                {
                    var g = d.Geometry;
                    // The dynamic point is added to a copy, so the stored geometry keeps only the
                    // appended vertices.
                    if (d.Dynamic != null) { g = GeometryBlob.FromBytes(GeometryBlob.ToBytes(g)); PointsOf(g).Add(d.Dynamic); }
                    yield return new KeyValuePair<object, object>(g, d.Style);
                    var ps = PointsOf(d.Geometry);
                    if (d.KeyPointStyle != null)
                        for (int i = 1; i <= ps.Count; i++) yield return new KeyValuePair<object, object>(new PointGeometryClass { Origin = ps[i] }, d.KeyPointStyle);
                }
            }
        }

        /// <summary>
        /// This and the remaining digitize members below throw NotImplementedException.
        /// </summary>
        void _DGMGeometryDigitizeService.RemoveGeometry(object Item) => throw new NotImplementedException();
        bool _DGMGeometryDigitizeService.IsGeometryComplete(object Item) => throw new NotImplementedException();
        void _DGMGeometryDigitizeService.SetDigitizeMode(object Item, int Mode) => throw new NotImplementedException();
        int _DGMGeometryDigitizeService.GetDigitizeMode(object Item) => throw new NotImplementedException();
        void _DGMGeometryDigitizeService.AddMapView(object newValue) => throw new NotImplementedException();
        void _DGMGeometryDigitizeService.RemoveMapView(object newValue) => throw new NotImplementedException();
        void _DGMGeometryDigitizeService.ExtendGeometry(object Item, object newGeometry, object isEmpty) => throw new NotImplementedException();
        void _DGMGeometryDigitizeService.RemoveLastGeometry(object Item) => throw new NotImplementedException();
    }

    // SnapTypes bit 1 snaps onto an edge (snap type 0, keyPointIndex = the edge's first vertex), bit 2 onto a vertex
    // (snap type 1, keyPointIndex = the vertex); a vertex within SnapTolerance wins over an edge. No snap gives type -1.
    public class SnapServiceStandIn : SnapService
    {
        public double SnapTolerance { get; set; }
        public int SnapTypes { get; set; }

        public bool SnapToLocatedObject(object locatedObject, point point, out object parentGeometry, out object snapGeometry, out point snapPoint, out int snapType, out double snapDistance, out int keyPointIndex, out int keyPointTotalIndex, out object snapLine)
        {
            // Works only for PView.LocatedObjectStandIn objects; any other located object throws
            // InvalidCastException.
            parentGeometry = ((PView.LocatedObjectStandIn)locatedObject).Geometry;
            return SnapToGeometry(parentGeometry, point, out snapGeometry, out snapPoint, out snapType, out snapDistance, out keyPointIndex, out keyPointTotalIndex, out snapLine);
        }

        public bool SnapToGeometry(object Geometry, point point, out object snapGeometry, out point snapPoint, out int snapType, out double snapDistance, out int keyPointIndex, out int keyPointTotalIndex, out object snapLine)
        {
            snapGeometry = snapLine = null; snapPoint = null; snapType = -1; snapDistance = 0; keyPointIndex = keyPointTotalIndex = 0;
            // Arcs and text points yield no parts, so they never snap; SnapTolerance is compared
            // with distances in the geometry's own coordinates.
            foreach (var (part, ps) in Parts(Geometry))
                for (int i = 1; i <= ps.Count; i++)
                {
                    double d = Dist(point, ps[i].X, ps[i].Y);
                    if ((SnapTypes & 2) != 0 && d <= SnapTolerance && (snapType != 1 || d < snapDistance))
                        Take(part, ps[i].X, ps[i].Y, ps[i].Z, 1, d, i, out snapGeometry, out snapPoint, out snapType, out snapDistance, out keyPointIndex);
                    if ((SnapTypes & 1) == 0 || i == ps.Count || snapType == 1) continue;
                    point a = ps[i], b = ps[i + 1];
                    double dx = b.X - a.X, dy = b.Y - a.Y, len = dx * dx + dy * dy;
                    double t = len == 0 ? 0 : Math.Max(0, Math.Min(1, ((point.X - a.X) * dx + (point.Y - a.Y) * dy) / len));
                    double x = a.X + t * dx, y = a.Y + t * dy;
                    d = Dist(point, x, y);
                    if (d <= SnapTolerance && (snapType != 0 || d < snapDistance))
                        Take(part, x, y, a.Z + t * (b.Z - a.Z), 0, d, i, out snapGeometry, out snapPoint, out snapType, out snapDistance, out keyPointIndex);
                }
            // keyPointTotalIndex repeats keyPointIndex rather than counting across parts, and
            // snapLine is always null.
            keyPointTotalIndex = keyPointIndex;
            return snapType >= 0;
        }

        static double Dist(point p, double x, double y) => Math.Sqrt((p.X - x) * (p.X - x) + (p.Y - y) * (p.Y - y));

        static void Take(object part, double x, double y, double z, int type, double d, int i, out object snapGeometry, out point snapPoint, out int snapType, out double snapDistance, out int keyPointIndex)
        {
            snapGeometry = part; snapPoint = new pointClass { X = x, Y = y, Z = z }; snapType = type; snapDistance = d; keyPointIndex = i;
        }

        // The rings, lines and points of a geometry, each with its vertices.
        static IEnumerable<(object, Points)> Parts(object g)
        {
            switch (g)
            {
                case PolygonGeometry p: yield return (p, p.Points); break;
                case PolylineGeometry l: yield return (l, l.Points); break;
                case LineGeometry l: yield return (l, Vertices(l.Start, l.End)); break;
                case PointGeometry p: yield return (p, Vertices(p.Origin)); break;
                case BoundaryGeometry b:
                    foreach (var x in Parts(b.Exterior)) yield return x;
                    for (int i = 1; i <= b.Holes.Count; i++) foreach (var x in Parts(b.Holes[i])) yield return x;
                    break;
                case GeometryCollection c: for (int i = 1; i <= c.Count; i++) foreach (var x in Parts(c[i])) yield return x; break;
            }
        }

        static Points Vertices(params point[] ps) { var r = new PointsClass(); foreach (var p in ps) r.Add(p); return r; }

        /// <summary>
        /// Throws NotImplementedException.
        /// </summary>
        bool DGMSnapService.FindAllSnapPoints(object locatedObject, point point, out object parentGeometry, out GeometryCollection snapGeometry, out Points snapPoint, out object snapType, out object snapDistance, out object keyPointIndex, out object keyPointTotalIndex) => throw new NotImplementedException();
    }
}
