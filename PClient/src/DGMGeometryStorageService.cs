/*
 * Declares a COM interface that moves geometry objects, passed as IDispatch, to and from a GField,
 * and converts between them and a chunk passed as a VARIANT. Results come back through out
 * parameters, so every method returns void.
 */
namespace PClient
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("F88CDD90-C629-11CF-ABF4-08003601B769")]
    [TypeLibType(4304)]
    [ComImport]
    public interface DGMGeometryStorageService
    {
        [DispId(0x60020000), MethodImpl(MethodImplOptions.InternalCall)]
        void SetGeometry([In, MarshalAs(UnmanagedType.Interface)] GField field, [In, MarshalAs(UnmanagedType.IDispatch)] object Geometry);
        /// <summary>
        /// The geometry arrives through an out parameter as a runtime-callable wrapper around the
        /// native object.
        /// </summary>
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall)]
        void GetGeometry([In, MarshalAs(UnmanagedType.Interface)] GField field, [MarshalAs(UnmanagedType.IDispatch)] out object Geometry);
        [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall)]
        void StorageToGeometry([In, MarshalAs(UnmanagedType.Struct)] object chunk, [MarshalAs(UnmanagedType.IDispatch)] out object Geometry);
        [DispId(0x60020003), MethodImpl(MethodImplOptions.InternalCall)]
        void GeometryToStorage([In, MarshalAs(UnmanagedType.IDispatch)] object Geometry, [MarshalAs(UnmanagedType.Struct)] out object chunk);
    }
}
