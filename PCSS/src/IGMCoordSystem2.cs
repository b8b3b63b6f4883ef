/*
 * Declares the managed view of a COM coordinate-system object that adds several capabilities to
 * IGMCoordSystem: storage settings, resolution values, approximate data-center values, point
 * transformation, comparison, copying and file persistence. Every member is an InternalCall stub
 * that the runtime forwards to the native object, so no logic runs in managed code and all
 * behaviour comes from the COM implementation. Settings go in through paired Set/Get methods, most
 * of which carry a magnitude with a unit string. Points move between point types and
 * integer-identified spaces through TransformPoint or TransformPoints. Failing native calls
 * surface as exceptions, since no member preserves its signature.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PCSS
{
    /// <summary>
    /// ComImport with InterfaceIsIUnknown binds calls by vtable slot, so members must keep their
    /// declared order after the inherited IGMCoordSystem members; inserting, removing or reordering
    /// any member shifts the slots and makes calls reach the wrong native method.
    /// </summary>
    [Guid("4a9551f7-c75b-40f7-b557-02d60097345c")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FOleAutomation)]
    public interface IGMCoordSystem2 : IGMCoordSystem
    {
        /// <summary>
        /// The object comes back as a COM interface pointer wrapped by the runtime, and it can only
        /// be read here.
        /// </summary>
        [DispId(3)]
        RefSpaceMgr RefSpaceMgr
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(4)]
        CSBaseStorageConstants BaseStorageType
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// FHidden on both accessors hides this property from type library browsers, but it stays
        /// callable through this interface.
        /// </summary>
        [DispId(5)]
        CSHeightStorageConstants HeightStorageType
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            [param: In]
            set;
        }

        [DispId(6)]
        CSLongitudeNormalizationConstants LonNormStorageOpt
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// Only the vertical center is a plain property; the horizontal center is set through the
        /// coordinate-pair methods further down.
        /// </summary>
        [DispId(7)]
        double ApproxVertDataCenterAsHeightVal
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// There is no setter here, so this scale can only be read through this interface.
        /// </summary>
        [DispId(8)]
        double StorageToProjectionScale
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// This scale is read-only as well, like StorageToProjectionScale.
        /// </summary>
        [DispId(9)]
        double StorageToPaperScale
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// The matrix crosses as a COM SAFEARRAY, so this declaration fixes neither its dimensions
        /// nor its element type; callers must supply what the native object accepts.
        /// </summary>
        [DispId(10)]
        Array StorageToCompMatrix
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// UnmanagedType.Struct marshals the value as a VARIANT in both directions, so the getter
        /// can return whatever variant type the native side stores.
        /// </summary>
        [DispId(11)]
        object GUID
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.Struct)]
            set;
        }

        [DispId(12)]
        int GUIDType
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// Each resolution setter takes a magnitude plus a unit name marshaled as a BSTR, and the
        /// matching getter returns both through out parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetHorizResByGroundDistVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetHorizResByGroundDistVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetHorizResByAngAlongGroundVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetHorizResByAngAlongGroundVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetHorizResByPaperDistVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetHorizResByPaperDistVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetVertResByHeightVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetVertResByHeightVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetVertResByPaperHeightVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetVertResByPaperHeightVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

        /// <summary>
        /// The approximate horizontal data center can be given in four forms: geographic longitude
        /// and latitude, projected, geocentric or paper coordinates.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetApproxHorizDataCenterAsGeogPntVal([In] double Longitude, [In] double Latitude);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetApproxHorizDataCenterAsGeogPntVal(out double Longitude, out double Latitude);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetApproxHorizDataCenterAsProjPntVal([In] double ProjectionX, [In] double ProjectionY);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetApproxHorizDataCenterAsProjPntVal(out double ProjectionX, out double ProjectionY);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetApproxHorizDataCenterAsGeocPntVal([In] double GeocentricX, [In] double GeocentricY, [In] double GeocentricZ);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetApproxHorizDataCenterAsGeocPntVal(out double GeocentricX, out double GeocentricY, out double GeocentricZ);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetApproxHorizDataCenterAsPaperPntVal([In] double PaperX, [In] double PaperY);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetApproxHorizDataCenterAsPaperPntVal(out double PaperX, out double PaperY);

        /// <summary>
        /// Points is marked In and Out, so the values written by the native side are copied back
        /// into the caller's array; Count tells the native side how many points the array holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoints([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, [In] int Count, [In] [Out] Array Points);

        /// <summary>
        /// X, Y and Z go in as input coordinates and are overwritten by reference with the output
        /// coordinates.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoint([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, [In] [Out] ref double X, [In] [Out] ref double Y, [In] [Out] ref double Z);

        /// <summary>
        /// FHidden hides this loader from type library browsers, but it stays callable through this
        /// interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void LoadUsingPrimaryFromMGEfile([In] [MarshalAs(UnmanagedType.BStr)] string MGEfileName);

        /// <summary>
        /// The row format arrives as a SAFEARRAY; FormatGCoordSystemTableRow takes its array In and
        /// Out so the native side can fill a caller-supplied array.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadFromGCoordSystemTableRowFormat([In] Array RowFormat);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void FormatGCoordSystemTableRow([In] [Out] Array RowFormat);

        /// <summary>
        /// The other coordinate system crosses as an IDispatch pointer, and the comparison result
        /// comes back through the out bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsEssentiallyIdentical([In] [MarshalAs(UnmanagedType.IDispatch)] object CoordSystem, out bool IsEssentiallyIdentical);

        /// <summary>
        /// The clone is returned as an IDispatch-backed object, so callers cast it to the
        /// coordinate-system interface they need.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Clone([MarshalAs(UnmanagedType.IDispatch)] out object CoordSystemClone);

        /// <summary>
        /// Unlike Clone, this writes into an existing destination object that the caller supplies.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CopyTo([In] [MarshalAs(UnmanagedType.IDispatch)] object CoordSystemDest);

        /// <summary>
        /// The point is given as longitude, latitude and height, and the convergence comes back
        /// through the out parameter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetStorageMeridianConvergence([In] double Longitude, [In] double Latitude, [In] double Height, out double StorageMeridianConvergence);

        /// <summary>
        /// The transform is described by the same four arguments as TransformPoint, so this can be
        /// checked before points are transformed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsTransformationValid([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, out bool IsValid);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void ChangeGUID();

        /// <summary>
        /// The file name is marshaled as a BSTR, the same as for LoadFromFile.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveToFile([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadFromFile([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Name and Description cross as BSTRs in both directions.
        /// </summary>
        [DispId(13)]
        string Name
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(14)]
        string Description
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// This is the last member, so it holds the final vtable slot; any new member must be
        /// appended after it so existing slots do not move.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsExactlyIdentical([In] [MarshalAs(UnmanagedType.IDispatch)] object CoordSystem, out bool IsExactlyIdentical);
    }
}
