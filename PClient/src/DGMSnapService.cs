/*
 * Declares a COM interface that snaps a point to a located object or a geometry. SnapTolerance and
 * SnapTypes configure the object. Each method returns a bool plus several out values:
 * FindAllSnapPoints reports through collections and VARIANTs, while the other two return a single
 * point with typed integer and double results.
 */
namespace PClient
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("3BACB621-206C-11D1-B880-00609738317A")]
    [TypeLibType(4304)]
    [ComImport]
    public interface DGMSnapService
    {
        /// <summary>
        /// These properties carry no DispId or MethodImpl attributes. Their four accessors still
        /// take the vtable slots before FindAllSnapPoints, in declaration order.
        /// </summary>
        double SnapTolerance { get; set; }
        int SnapTypes { get; set; }
        /// <summary>
        /// The snap type, distance and key-point indexes come back as VARIANTs, so callers must
        /// unbox them, unlike the typed outs of the methods below.
        /// </summary>
        [DispId(0x60020004), MethodImpl(MethodImplOptions.InternalCall)]
        bool FindAllSnapPoints([In, MarshalAs(UnmanagedType.IDispatch)] object locatedObject, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point point, [MarshalAs(UnmanagedType.IDispatch)] out object parentGeometry, [MarshalAs(UnmanagedType.Interface)] out PBasic.GeometryCollection snapGeometry, [MarshalAs(UnmanagedType.Interface)] out PBasic.Points snapPoint, [MarshalAs(UnmanagedType.Struct)] out object snapType, [MarshalAs(UnmanagedType.Struct)] out object snapDistance, [MarshalAs(UnmanagedType.Struct)] out object keyPointIndex, [MarshalAs(UnmanagedType.Struct)] out object keyPointTotalIndex);
        /// <summary>
        /// snapLine is an Optional out VARIANT. The bool return value marshals as VARIANT_BOOL.
        /// </summary>
        [DispId(0x60020005), MethodImpl(MethodImplOptions.InternalCall)]
        bool SnapToLocatedObject([In, MarshalAs(UnmanagedType.IDispatch)] object locatedObject, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point point, [MarshalAs(UnmanagedType.IDispatch)] out object parentGeometry, [MarshalAs(UnmanagedType.IDispatch)] out object snapGeometry, [MarshalAs(UnmanagedType.Interface)] out PBasic.point snapPoint, out int snapType, out double snapDistance, out int keyPointIndex, out int keyPointTotalIndex, [Optional, MarshalAs(UnmanagedType.Struct)] out object snapLine);
        [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall)]
        bool SnapToGeometry([In, MarshalAs(UnmanagedType.IDispatch)] object Geometry, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point point, [MarshalAs(UnmanagedType.IDispatch)] out object snapGeometry, [MarshalAs(UnmanagedType.Interface)] out PBasic.point snapPoint, out int snapType, out double snapDistance, out int keyPointIndex, out int keyPointTotalIndex, [Optional, MarshalAs(UnmanagedType.Struct)] out object snapLine);
    }
}
