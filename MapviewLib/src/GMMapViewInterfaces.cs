/*
 * new GMMapView() creates a GMMapViewClass, and one reference exposes both the _DMapview calls and
 * the events tied in through _DMapviewEvents_Event.
 */
namespace MapviewLib {
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.GuidAttribute("47E3FD0D-88A2-11CF-A17B-08003606E802")]
    [global::System.Runtime.InteropServices.CoClassAttribute(typeof(GMMapViewClass))]
    public interface GMMapView : _DMapview, _DMapviewEvents_Event {
    }

    /// <summary>
    /// Not exported to COM. It links the _DMapviewEvents sink to its event provider type.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    [global::System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(_DMapviewEvents), typeof(_DMapviewEvents_EventProvider))]
    public interface _DMapviewEvents_Event {
    }
}
