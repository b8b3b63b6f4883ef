/*
 * Declares a COM interface that measures a geometry. The caller writes CoordSystem, Geometry and
 * ReferenceSpace, then reads Length, Area, Perimeter and the azimuths. Those read-only properties
 * take no arguments, so their values can depend only on state held by the same object. The two
 * methods return their results through out parameters instead.
 */
namespace PClient
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("31EEDD50-D411-11CF-A1A0-08003601D502")]
    [TypeLibType(4304)]
    [ComImport]
    public interface DGMMeasurementService
    {
        /// <summary>
        /// A read-write property takes two vtable slots, getter then setter. Both accessors share
        /// one DispId and are told apart by the property-get or property-put invoke flag.
        /// </summary>
        [DispId(0x60020000)]
        PCSS.CoordSystem CoordSystem { [DispId(0x60020000), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [DispId(0x60020000), MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(0x60020002)]
        object Geometry { [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.IDispatch)] get; [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.IDispatch)] set; }
        [DispId(0x60020004)]
        PCSS.CSSReferenceSpaceConstants ReferenceSpace { [DispId(0x60020004), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x60020004), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        [DispId(0x60020006)]
        double Length { [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x60020007)]
        double Area { [DispId(0x60020007), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x60020008)]
        double Perimeter { [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Both points are passed as interface pointers. The length comes back through the out
        /// double rather than a return value.
        /// </summary>
        [DispId(0x60020009), TypeLibFunc(0x40), MethodImpl(MethodImplOptions.InternalCall)]
        void ComputePartialLength([In, MarshalAs(UnmanagedType.Interface)] PBasic.point Point1, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point Point2, out double PartialLength);
        [DispId(0x6002000a)]
        double ForwardAzimuth { [DispId(0x6002000a), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x6002000b)]
        double BackAzimuth { [DispId(0x6002000b), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// The distance and azimuth are plain doubles. The resulting point is delivered through the
        /// out parameter.
        /// </summary>
        [DispId(0x6002000c), MethodImpl(MethodImplOptions.InternalCall)]
        void PointFromDistanceAndAzimuth([In] double Distance, [In] double Azimuth, [MarshalAs(UnmanagedType.Interface)] out PBasic.point GeneratedPoint);
    }
}
