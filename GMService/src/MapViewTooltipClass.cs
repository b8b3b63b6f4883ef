/*
 * Wraps a creatable, hidden COM object. Its one method, ProcessTooltip, takes a collection of
 * located map objects as an interface pointer and forwards it to the native implementation. No
 * managed state is kept.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [CoClass(typeof(MapViewTooltipClass)), Guid("80E1B3D9-95B7-48F1-98C9-A12E593B2B41")]
    public interface MapViewTooltip : _MapViewTooltip
    {
    }

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden), Guid("80E1B3D9-95B7-48F1-98C9-A12E593B2B41"), ComImport]
    public class MapViewTooltipClass : _MapViewTooltip, MapViewTooltip
    {
        /// <summary>
        /// The collection is passed as a COM interface, so the native side works on the caller's
        /// object, not a copy.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030000)]
        public virtual extern void ProcessTooltip([MarshalAs(UnmanagedType.Interface), In] PView.LocatedObjectsCollection myLocatedObjects);
    }
}
