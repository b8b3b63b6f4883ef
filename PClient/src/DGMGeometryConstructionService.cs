/*
 * Declares a COM interface through which managed code drives a native geometry builder. It has
 * Begin and End methods for the same six shape kinds, Add methods that supply points, lines, arcs,
 * text, rectangles, vertex lists and whole geometries, and a Clear method. No state is held on the
 * managed side: the builder's state lives in the COM object, so any required pairing or nesting of
 * Begin, Add and End calls is enforced by the native implementation, not here.
 */
namespace PClient
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Because the interface is ComImport, it has no managed implementation. Casting a COM wrapper
    /// to it calls QueryInterface with this GUID, and the cast throws InvalidCastException if the
    /// object does not support it.
    /// </summary>
    [Guid("D09BE9B0-C8CA-11D1-A256-0060973831CE")]
    [TypeLibType(4304)]
    [ComImport]
    public interface DGMGeometryConstructionService
    {
        /// <summary>
        /// Member declaration order is the native vtable order, and each DispId is the late-bound
        /// dispatch number. Reordering, inserting or renumbering members sends calls to a different
        /// native method.
        /// </summary>
        [DispId(0x60020004), MethodImpl(MethodImplOptions.InternalCall)]
        void BeginCollection();
        [DispId(0x60020005), MethodImpl(MethodImplOptions.InternalCall)]
        void BeginCompositePolyline();
        [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall)]
        void BeginCompositePolygon();
        [DispId(0x60020007), MethodImpl(MethodImplOptions.InternalCall)]
        void BeginBoundary();
        [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall)]
        void BeginPolyline();
        [DispId(0x60020009), MethodImpl(MethodImplOptions.InternalCall)]
        void BeginPolygon();
        [DispId(0x6002000a), MethodImpl(MethodImplOptions.InternalCall)]
        void EndCollection();
        [DispId(0x6002000b), MethodImpl(MethodImplOptions.InternalCall)]
        void EndCompositePolyline();
        [DispId(0x6002000c), MethodImpl(MethodImplOptions.InternalCall)]
        void EndCompositePolygon();
        [DispId(0x6002000d), MethodImpl(MethodImplOptions.InternalCall)]
        void EndBoundary();
        [DispId(0x6002000e), MethodImpl(MethodImplOptions.InternalCall)]
        void EndPolyline();
        [DispId(0x6002000f), MethodImpl(MethodImplOptions.InternalCall)]
        void EndPolygon();
        [DispId(0x60020010), MethodImpl(MethodImplOptions.InternalCall)]
        void AddPoint([In, MarshalAs(UnmanagedType.Struct)] object origin, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020011), MethodImpl(MethodImplOptions.InternalCall)]
        void AddOrientedPoint([In, MarshalAs(UnmanagedType.Struct)] object origin, [In, Optional, MarshalAs(UnmanagedType.Struct)] object orientation, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020012), MethodImpl(MethodImplOptions.InternalCall)]
        void AddTextPoint([In, MarshalAs(UnmanagedType.Struct)] object origin, [In, MarshalAs(UnmanagedType.Struct)] object normal, [In] double rotation, [In] int alignment, [In] int textFormat, [In, MarshalAs(UnmanagedType.BStr)] string text, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020013), MethodImpl(MethodImplOptions.InternalCall)]
        void AddLine([In, MarshalAs(UnmanagedType.Struct)] object start, [In, MarshalAs(UnmanagedType.Struct)] object end, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020014), MethodImpl(MethodImplOptions.InternalCall)]
        void AddArc([In, MarshalAs(UnmanagedType.Struct)] object start, [In, MarshalAs(UnmanagedType.Struct)] object end, [In, MarshalAs(UnmanagedType.Struct)] object normal, [In] double radius, [In] bool greaterThanPi, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020015), MethodImpl(MethodImplOptions.InternalCall)]
        void AddPolyline([In] int numPoints, [In, MarshalAs(UnmanagedType.Struct)] object points, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020016), MethodImpl(MethodImplOptions.InternalCall)]
        void AddPolygon([In] int numPoints, [In, MarshalAs(UnmanagedType.Struct)] object points, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020017), MethodImpl(MethodImplOptions.InternalCall)]
        void AddRectangle([In, MarshalAs(UnmanagedType.Struct)] object origin, [In, MarshalAs(UnmanagedType.Struct)] object normal, [In] double rotation, [In] double width, [In] double height, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020018), MethodImpl(MethodImplOptions.InternalCall)]
        void AddVertices([In] int numPoints, [In, MarshalAs(UnmanagedType.Struct)] object points, [In, Optional, MarshalAs(UnmanagedType.Struct)] object flag3D);
        [DispId(0x60020019), MethodImpl(MethodImplOptions.InternalCall)]
        void AddGeometry([In, MarshalAs(UnmanagedType.IDispatch)] object Geometry);
        [DispId(0x6002001a), MethodImpl(MethodImplOptions.InternalCall)]
        void Clear();
    }
}
