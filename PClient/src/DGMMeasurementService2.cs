/*
 * Derives from DGMMeasurementService and redeclares ComputePartialLength and
 * PointFromDistanceAndAzimuth with the same signatures and DispIds. Casting to this type requires
 * the object to support this interface's own GUID.
 */
namespace PClient
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("AD7A78A5-77CF-49B2-99BD-F97F33180C98")]
    [TypeLibType(4304)]
    [ComImport]
    public interface DGMMeasurementService2 : DGMMeasurementService
    {
        /// <summary>
        /// A call through a DGMMeasurementService2 reference binds to these declarations, which
        /// hide the base members of the same signature.
        /// </summary>
        [DispId(0x60020009), TypeLibFunc(0x40), MethodImpl(MethodImplOptions.InternalCall)]
        void ComputePartialLength([In, MarshalAs(UnmanagedType.Interface)] PBasic.point Point1, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point Point2, out double PartialLength);
        [DispId(0x6002000c), MethodImpl(MethodImplOptions.InternalCall)]
        void PointFromDistanceAndAzimuth([In] double Distance, [In] double Azimuth, [MarshalAs(UnmanagedType.Interface)] out PBasic.point GeneratedPoint);
    }
}
