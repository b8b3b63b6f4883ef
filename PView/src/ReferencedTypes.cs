/*
 * Declares empty interfaces and enum, StyleProperty with a settable Value, and
 * LocatedObjectsCollection tied by CoClass to LocatedObjectsCollectionStandIn.
 */
namespace PView
{
    using System.Runtime.InteropServices;

    public interface AnimationProperty { }
    public interface StyleFolder { }
    public interface StyleProperty
    {
        object Value { get; set; }
    }
    [CoClass(typeof(LocatedObjectsCollectionStandIn))]
    public interface LocatedObjectsCollection : DGMLocatedObjectsCollection { }
    public enum PointModeConstants { }
}
