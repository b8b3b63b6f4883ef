// Stand-in for GeoMedia's PBasic geometry library (points and geometries).
namespace PBasic
{
    public interface point { }
    public interface Points { }
    public interface GeometryCollection { }
}
