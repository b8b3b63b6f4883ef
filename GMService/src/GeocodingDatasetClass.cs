/*
 * Wraps a COM geocoding dataset. Its one added method, GetBoundingBox, reports an extent through
 * four doubles passed by reference, and its result comes back as a VARIANT marshaled to object.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [CoClass(typeof(GeocodingDatasetClass)), Guid("954705CC-AB5F-4CBA-AAA2-9948C1809BF2")]
    public interface GeocodingDataset : _GeocodingDataset
    {
    }

    [ClassInterface(ClassInterfaceType.None), Guid("954705CC-AB5F-4CBA-AAA2-9948C1809BF2"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class GeocodingDatasetClass : _GeocodingDataset, GeocodingDataset
    {
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030009)]
        public virtual extern object GetBoundingBox(ref double xMin, ref double yMin, ref double xMax, ref double yMax);
    }
}
