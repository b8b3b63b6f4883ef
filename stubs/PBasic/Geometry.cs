// Stand-in for GeoMedia's PBasic geometry library (points and geometries).
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

[assembly: InternalsVisibleTo("Interop.AdvGeoMath")]
[assembly: InternalsVisibleTo("Interop.Topology")]

namespace PBasic
{
    // Stored points (Add, Origin/Start/End setters) are copies; getters return the live point.
    [CoClass(typeof(pointClass))]
    public interface point { double X { get; set; } double Y { get; set; } double Z { get; set; } }
    public class pointClass : point
    {
        public double X { get; set; }
        public double Y { get; set; }
        public double Z { get; set; }
        internal static point Copy(point p) => p == null ? null : new pointClass { X = p.X, Y = p.Y, Z = p.Z };
    }

    [CoClass(typeof(VectorClass))]
    public interface Vector { double I { get; set; } double J { get; set; } double K { get; set; } }
    public class VectorClass : Vector
    {
        public double I { get; set; }
        public double J { get; set; }
        public double K { get; set; }
    }

    // 1-based; Add(p, index) inserts p so that it becomes item index.
    [CoClass(typeof(PointsClass))]
    public interface Points
    {
        int Count { get; }
        point this[int index] { get; }
        void Add(point p, int index = 0);
        void Remove(int index);
    }
    public class PointsClass : Points
    {
        internal readonly List<point> List = new List<point>();
        public int Count => List.Count;
        public point this[int index] => List[index - 1];
        public void Add(point p, int index = 0) { if (index > 0) List.Insert(index - 1, pointClass.Copy(p)); else List.Add(pointClass.Copy(p)); }
        public void Remove(int index) => List.RemoveAt(index - 1);
    }

    [CoClass(typeof(PointGeometryClass))]
    public interface PointGeometry { point Origin { get; set; } }
    public class PointGeometryClass : PointGeometry
    {
        point o = new pointClass();
        public string Type => "PointGeometry";
        public point Origin { get => o; set => o = pointClass.Copy(value); }
    }

    public interface _DGMTextPointGeometry { point Origin { get; set; } int Alignment { get; set; } string Text { get; set; } }
    [CoClass(typeof(TextPointGeometryClass))]
    public interface TextPointGeometry : _DGMTextPointGeometry { }
    public class TextPointGeometryClass : TextPointGeometry
    {
        point o = new pointClass();
        public string Type => "TextPointGeometry";
        public point Origin { get => o; set => o = pointClass.Copy(value); }
        public int Alignment { get; set; }
        public string Text { get; set; } = "";
    }

    [CoClass(typeof(LineGeometryClass))]
    public interface LineGeometry { point Start { get; set; } point End { get; set; } }
    public class LineGeometryClass : LineGeometry
    {
        point s = new pointClass(), e = new pointClass();
        public string Type => "LineGeometry";
        public point Start { get => s; set => s = pointClass.Copy(value); }
        public point End { get => e; set => e = pointClass.Copy(value); }
    }

    [CoClass(typeof(PolylineGeometryClass))]
    public interface PolylineGeometry { Points Points { get; } }
    public class PolylineGeometryClass : PolylineGeometry
    {
        public string Type => "PolylineGeometry";
        public Points Points { get; } = new PointsClass();
    }

    // A ring repeats its first point as its last, as the program expects.
    [CoClass(typeof(PolygonGeometryClass))]
    public interface PolygonGeometry { Points Points { get; } }
    public class PolygonGeometryClass : PolygonGeometry
    {
        public string Type => "PolygonGeometry";
        public Points Points { get; } = new PointsClass();
    }

    // A polygon with holes: Exterior and each of Holes are PolygonGeometry.
    [CoClass(typeof(BoundaryGeometryClass))]
    public interface BoundaryGeometry { object Exterior { get; set; } GeometryCollection Holes { get; } }
    public class BoundaryGeometryClass : BoundaryGeometry
    {
        public string Type => "BoundaryGeometry";
        public object Exterior { get; set; }
        public GeometryCollection Holes { get; } = new GeometryCollectionClass();
    }

    // Arc from Start to End, counter-clockwise about Normal (K >= 0), the long way when GreaterThanPi.
    [CoClass(typeof(ArcGeometryClass))]
    public interface ArcGeometry
    {
        point Start { get; set; }
        point End { get; set; }
        Vector Normal { get; }
        double Radius { get; set; }
        bool GreaterThanPi { get; set; }
    }
    public class ArcGeometryClass : ArcGeometry
    {
        point s = new pointClass(), e = new pointClass();
        public string Type => "ArcGeometry";
        public point Start { get => s; set => s = pointClass.Copy(value); }
        public point End { get => e; set => e = pointClass.Copy(value); }
        public Vector Normal { get; } = new VectorClass { K = 1 };
        public double Radius { get; set; }
        public bool GreaterThanPi { get; set; }

        // Centre, start angle and signed sweep (positive counter-clockwise).
        internal void Circle(out double cx, out double cy, out double a0, out double sweep)
        {
            double dx = e.X - s.X, dy = e.Y - s.Y, c = Math.Sqrt(dx * dx + dy * dy), r = Math.Abs(Radius);
            double h = Math.Sqrt(Math.Max(0, r * r - c * c / 4)), side = (Normal.K >= 0) != GreaterThanPi ? 1 : -1;
            cx = (s.X + e.X) / 2 - side * h * dy / c;
            cy = (s.Y + e.Y) / 2 + side * h * dx / c;
            a0 = Math.Atan2(s.Y - cy, s.X - cx);
            double a1 = Math.Atan2(e.Y - cy, e.X - cx), tp = 2 * Math.PI;
            sweep = Normal.K >= 0 ? ((a1 - a0) % tp + tp) % tp : -(((a0 - a1) % tp + tp) % tp);
        }
    }

    [CoClass(typeof(GeometryCollectionClass))]
    public interface GeometryCollection { int Count { get; } object this[int index] { get; } void Add(object geometry); }
    public class GeometryCollectionClass : GeometryCollection
    {
        internal readonly List<object> List = new List<object>();
        public string Type => "GeometryCollection";
        public int Count => List.Count;
        public object this[int index] => List[index - 1];
        public void Add(object geometry) => List.Add(geometry);
    }

    [CoClass(typeof(EventServerClass))]
    public interface EventServer { }
    public class EventServerClass : EventServer { }

    // The map view stand-in locates (the objects within PixelTolerance pixels of the point geometry).
    [CoClass(typeof(SmartLocateServiceClass))]
    public interface SmartLocateService { int FenceMode { get; set; } int PixelTolerance { get; set; } void Locate(object geometry, object mapView, object locatedObjects); }
    public class SmartLocateServiceClass : SmartLocateService
    {
        public int FenceMode { get; set; }
        public int PixelTolerance { get; set; }
        /// <summary>
        /// FenceMode is never read. Only a PointGeometry located on a map view implementing
        /// IMapViewStandIn works, and other arguments throw InvalidCastException. GeoMedia's
        /// service locates in its own map view control.
        /// </summary>
        public void Locate(object geometry, object mapView, object locatedObjects) => ((IMapViewStandIn)mapView).Locate(((PointGeometry)geometry).Origin, PixelTolerance, locatedObjects);
    }

    // Between the map stand-in's parts: the map view locates, and draws the graphics of the edit and digitize services naming it.
    public interface IMapViewStandIn { void Locate(point at, int pixelTolerance, object locatedObjects); void Redraw(IMapGraphics source); }
    public interface IMapGraphics { object MapView { get; } IEnumerable<KeyValuePair<object, object>> Graphics { get; } }
}
