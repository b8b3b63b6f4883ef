/*
 * Declares a COM interface that builds coordinate systems and AltCoordSystemPath transformations
 * from a CoordSystemsMgr, database GUIDs, a coordinate-system file or a geometry field, and
 * applies a transformation to a geometry. A path obtained from a Create or Get method can be
 * passed to TransformGeometry together with a TransformDirectionConstants value. Results come back
 * through out parameters. Because the methods are not marked PreserveSig, a failing HRESULT is
 * raised as an exception rather than returned.
 */
namespace PClient
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("D3891E50-F531-11CF-A1AB-08003601D502")]
    [TypeLibType(4304)]
    [ComImport]
    public interface DGMServerTransService
    {
        /// <summary>
        /// CSGuid is passed as a VARIANT, so its accepted form is decided by the native side. The
        /// Database argument is marshaled as a GDatabase interface pointer.
        /// </summary>
        [DispId(0x60020000), MethodImpl(MethodImplOptions.InternalCall)]
        void CreateSimpleTransFromCSMtoServer([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Struct)] object CSGuid, [In, MarshalAs(UnmanagedType.Interface)] GDatabase Database, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoServerTransformation);
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall)]
        void GetTransFromCSMtoServer([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Struct)] object CSGuid, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoServerTransformation);
        /// <summary>
        /// This method has no output parameter, so any effect is visible only through the objects
        /// passed in.
        /// </summary>
        [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall)]
        void TransformGeometry([In, MarshalAs(UnmanagedType.IDispatch)] object Geometry, [In, MarshalAs(UnmanagedType.Interface)] PCSS.AltCoordSystemPath Transformation, [In] TransformDirectionConstants Direction);
        [DispId(0x60020003), MethodImpl(MethodImplOptions.InternalCall)]
        void CreateCSFromServer([In, MarshalAs(UnmanagedType.Struct)] object CSGuid, [In, MarshalAs(UnmanagedType.Interface)] GDatabase Database, [MarshalAs(UnmanagedType.Interface)] out PCSS.CoordSystem CoordSystem);
        /// <summary>
        /// This method takes one GUID and database pair per side and, like TransformGeometry,
        /// returns nothing through its parameters.
        /// </summary>
        [DispId(0x60020004), MethodImpl(MethodImplOptions.InternalCall)]
        void CreateSimpleTransFromServertoServer([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Struct)] object FirstCSGuid, [In, MarshalAs(UnmanagedType.Interface)] GDatabase FirstDatabase, [In, MarshalAs(UnmanagedType.Struct)] object SecondCSGuid, [In, MarshalAs(UnmanagedType.Interface)] GDatabase SecondDatabase);
        [DispId(0x60020005), MethodImpl(MethodImplOptions.InternalCall)]
        void CreateCSFromGeometryField([In, MarshalAs(UnmanagedType.Interface)] GField GeometryField, [MarshalAs(UnmanagedType.Interface)] out PCSS.CoordSystem CoordSystem);
        [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall)]
        void CreateSimpleTransFromCSMtoCSF([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.BStr)] string CoordSystemFile, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoCSFTransformation);
        [DispId(0x60020007), MethodImpl(MethodImplOptions.InternalCall)]
        void CreateSimpleTransFromCSMtoCS([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystem CoordSystem, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoCSTransformation);
        [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall)]
        void CreateSimpleTransFromCSMtoGeometryField([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Interface)] GField GeometryField, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoGeometryFieldTransformation);
    }
}
