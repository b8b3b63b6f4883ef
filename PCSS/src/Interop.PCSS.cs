/*
 * Declares COM interop bindings for a coordinate-system library: a creatable class wrapper that
 * exposes a coordinate system, a dispatch-only interface with the coordinate-system calls, and a
 * dual interface for a datum transformation. Every member is extern, so the runtime forwards each
 * call to the unmanaged object and marshals arguments as the attributes describe. Creating the
 * class with new asks the runtime to instantiate the COM class registered under its GUID. Point
 * conversions on both interfaces take the same pair of point-type and space-ID arguments, and
 * IsTransformationValid can test such a pair before TransformPoint or TransformPoints is called.
 */
namespace PCSS
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so callers reach the object
    /// only through the interfaces listed here; DefaultMember names CoordSystem so that
    /// default-member access resolves to that property.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("535f6210-2996-11ce-9bc7-08003622ff01"), TypeLibType(TypeLibTypeFlags.FCanCreate), DefaultMember("CoordSystem")]
    public class CoordSystemsMgrClass : DGMCoordSystemsMgr, CoordSystemsMgr, IGMCoordSystemsMgr
    {
        /// <summary>
        /// DispId 0 marks this as the dispatch default value; the returned interface pointer is
        /// wrapped by the runtime, so the caller gets a managed reference to the unmanaged object.
        /// </summary>
        [DispId(0)]
        public virtual extern CoordSystem CoordSystem { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Explicit implementation: this getter is reachable only after casting to
        /// IGMCoordSystemsMgr, not through a CoordSystemsMgrClass reference.
        /// </summary>
        extern CoordSystem IGMCoordSystemsMgr.CoordSystem { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Also explicit, so AltCoordSystemPaths is visible only through an IGMCoordSystemsMgr
        /// reference and the class itself has no public property of that name.
        /// </summary>
        extern AltCoordSystemPaths IGMCoordSystemsMgr.AltCoordSystemPaths { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    /// <summary>
    /// InterfaceIsIDispatch makes every call go through IDispatch by DispId rather than a vtable
    /// slot, so the DispId values must match the server's, while the declaration order carries no
    /// meaning.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("15626fd0-33e0-11ce-9cb5-08003601c1af"), ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DGMCoordSystem
    {
        /// <summary>
        /// Converts Count points held in Points from one point type and space to another; the array
        /// is marshaled in and out so that values the server writes come back in the caller's
        /// array, and Count should not exceed the points the array holds.
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void TransformPoints([In, MarshalAs(UnmanagedType.I4)] CSPointConstants InputPointType, [In, MarshalAs(UnmanagedType.I4)] int InputSpaceID, [In, MarshalAs(UnmanagedType.I4)] CSPointConstants OutputPointType, [In, MarshalAs(UnmanagedType.I4)] int OutputSpaceID, [In, MarshalAs(UnmanagedType.I4)] int Count, [In, Out] Array Points);
        /// <summary>
        /// Single-point form: X, Y and Z go in as the input coordinate and are passed by reference
        /// both ways, so the server can write the converted coordinate back into the caller's
        /// variables.
        /// </summary>
        [DispId(0x65), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void TransformPoint([In, MarshalAs(UnmanagedType.I4)] CSPointConstants InputPointType, [In, MarshalAs(UnmanagedType.I4)] int InputSpaceID, [In, MarshalAs(UnmanagedType.I4)] CSPointConstants OutputPointType, [In, MarshalAs(UnmanagedType.I4)] int OutputSpaceID, [In, Out] ref double X, [In, Out] ref double Y, [In, Out] ref double Z);
        /// <summary>
        /// Hidden in the type library, so browsers and tools that honour that flag do not list it,
        /// though it can still be called.
        /// </summary>
        [DispId(0x66), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LoadUsingPrimaryFromMGEfile([MarshalAs(UnmanagedType.BStr), In] string MGEfileName);
        /// <summary>
        /// Each Set/Get resolution pair carries a magnitude together with a unit name as a BSTR;
        /// the Get form returns both through out parameters, so the unit string is needed to read
        /// the magnitude correctly.
        /// </summary>
        [DispId(0x67), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetHorizResByGroundDistVal([In] double MagnitudeVal, [In, MarshalAs(UnmanagedType.BStr)] string UnitStr);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x68)]
        void GetHorizResByGroundDistVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);
        [DispId(0x69), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetHorizResByAngAlongGroundVal([In] double MagnitudeVal, [In, MarshalAs(UnmanagedType.BStr)] string UnitStr);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6a)]
        void GetHorizResByAngAlongGroundVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);
        [DispId(0x6b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetHorizResByPaperDistVal([In] double MagnitudeVal, [In, MarshalAs(UnmanagedType.BStr)] string UnitStr);
        [DispId(0x6c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void GetHorizResByPaperDistVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);
        [DispId(0x6d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetVertResByHeightVal([In] double MagnitudeVal, [In, MarshalAs(UnmanagedType.BStr)] string UnitStr);
        [DispId(110), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void GetVertResByHeightVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6f)]
        void SetVertResByPaperHeightVal([In] double MagnitudeVal, [In, MarshalAs(UnmanagedType.BStr)] string UnitStr);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x70)]
        void GetVertResByPaperHeightVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);
        /// <summary>
        /// The data center can be given as geographic, projected, geocentric or paper coordinates;
        /// each form has its own Set/Get pair, with a third value only for the geocentric form.
        /// </summary>
        [DispId(0x71), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetApproxHorizDataCenterAsGeogPntVal([In] double Longitude, [In] double Latitude);
        [DispId(0x72), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void GetApproxHorizDataCenterAsGeogPntVal(out double Longitude, out double Latitude);
        [DispId(0x73), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetApproxHorizDataCenterAsProjPntVal([In] double ProjectionX, [In] double ProjectionY);
        [DispId(0x74), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void GetApproxHorizDataCenterAsProjPntVal(out double ProjectionX, out double ProjectionY);
        [DispId(0x75), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetApproxHorizDataCenterAsGeocPntVal([In] double GeocentricX, [In] double GeocentricY, [In] double GeocentricZ);
        [DispId(0x76), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void GetApproxHorizDataCenterAsGeocPntVal(out double GeocentricX, out double GeocentricY, out double GeocentricZ);
        [DispId(0x77), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetApproxHorizDataCenterAsPaperPntVal([In] double PaperX, [In] double PaperY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(120)]
        void GetApproxHorizDataCenterAsPaperPntVal(out double PaperX, out double PaperY);
        /// <summary>
        /// Takes a row layout as an array argument; FormatGCoordSystemTableRow below is the in/out
        /// counterpart that fills a caller-supplied array.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x79)]
        void LoadFromGCoordSystemTableRowFormat([In] Array RowFormat);
        /// <summary>
        /// Marked in and out so the array the caller passes can receive the formatted row values.
        /// </summary>
        [DispId(0x7a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void FormatGCoordSystemTableRow([In, Out] Array RowFormat);
        /// <summary>
        /// The other coordinate system is marshaled as an IDispatch pointer, so the argument must
        /// be a COM object exposing IDispatch; the answer comes back through the out flag, not a
        /// return value.
        /// </summary>
        [DispId(0x7b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IsEssentiallyIdentical([In, MarshalAs(UnmanagedType.IDispatch)] object CoordSystem, out bool IsEssentiallyIdentical);
        /// <summary>
        /// The copy is returned as an IDispatch object; the caller casts it to the interface it
        /// needs.
        /// </summary>
        [DispId(0x7c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Clone([MarshalAs(UnmanagedType.IDispatch)] out object CoordSystemClone);
        /// <summary>
        /// The destination is passed as an IDispatch object, the reverse direction of Clone, which
        /// produces a new object.
        /// </summary>
        [DispId(0x7d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CopyTo([In, MarshalAs(UnmanagedType.IDispatch)] object CoordSystemDest);
        /// <summary>
        /// Takes a geographic position with height and returns the convergence through the out
        /// parameter.
        /// </summary>
        [DispId(0x7e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void GetStorageMeridianConvergence([In] double Longitude, [In] double Latitude, [In] double Height, out double StorageMeridianConvergence);
        /// <summary>
        /// Uses the same four point-type and space-ID arguments as TransformPoint, so the same
        /// combination can be checked here before converting.
        /// </summary>
        [DispId(0x7f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IsTransformationValid([In, MarshalAs(UnmanagedType.I4)] CSPointConstants InputPointType, [In, MarshalAs(UnmanagedType.I4)] int InputSpaceID, [In, MarshalAs(UnmanagedType.I4)] CSPointConstants OutputPointType, [In, MarshalAs(UnmanagedType.I4)] int OutputSpaceID, out bool IsValid);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x80)]
        void ChangeGUID();
        /// <summary>
        /// Both file names are passed as BSTRs; SaveToFile and LoadFromFile take the same
        /// single-name argument.
        /// </summary>
        [DispId(0x81), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SaveToFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(130)]
        void LoadFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x83)]
        void IsExactlyIdentical([In, MarshalAs(UnmanagedType.IDispatch)] object CoordSystem, out bool IsExactlyIdentical);
        [DispId(0x84), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LoadFromMGEFileSecondaryCoordSystem([MarshalAs(UnmanagedType.BStr), In] string FileName);
    }

    /// <summary>
    /// With no InterfaceType attribute the interface is dual, so early-bound calls use vtable slots
    /// in declaration order; adding, removing or reordering members shifts every later slot and
    /// breaks calls into the server.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("e3e00be0-cb04-11d0-afc5-08003601e529"), ComImport]
    public interface DGMDatumTransformation
    {
        /// <summary>
        /// DispIds step by two after each read-write property and by one after each read-only one:
        /// ModelTypeVal uses 0x60020000 and ModelTypeStr follows at 0x60020002, while BursaWolf at
        /// 0x60020012 is followed by ComplexPolynomial at 0x60020013.
        /// </summary>
        [DispId(0x60020000)]
        CSDatumTransformationModelConstants ModelTypeVal { [DispId(0x60020000), MethodImpl(MethodImplOptions.InternalCall)] get; [param: MarshalAs(UnmanagedType.I4), In] [DispId(0x60020000), MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// String counterpart of ModelTypeVal, marshaled as a BSTR in both directions; the same
        /// pairing of an integer enum and a string holds for both geodetic datum properties below.
        /// </summary>
        [DispId(0x60020002)]
        string ModelTypeStr { [return: MarshalAs(UnmanagedType.BStr)] [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall)] get; [param: In, MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020002)] set; }

        [DispId(0x60020004)]
        CSGeodeticDatumConstants ForwardInputSpaceGeodeticDatumVal { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020004)] get; [param: MarshalAs(UnmanagedType.I4), In] [DispId(0x60020004), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x60020006)]
        string ForwardInputSpaceGeodeticDatumStr { [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

        [DispId(0x60020008)]
        CSGeodeticDatumConstants ForwardOutputSpaceGeodeticDatumVal { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020008)] get; [param: MarshalAs(UnmanagedType.I4), In] [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall)] set; }

        [DispId(0x6002000a)]
        string ForwardOutputSpaceGeodeticDatumStr { [DispId(0x6002000a), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x6002000a), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

        /// <summary>
        /// The enum setter argument is marshaled as a 32-bit integer, like the other enum
        /// properties here.
        /// </summary>
        [DispId(0x6002000c)]
        CSDatumTransformationDirectionConstants Direction { [DispId(0x6002000c), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x6002000c), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.I4), In] set; }

        [DispId(0x6002000e)]
        string Name { [DispId(0x6002000e), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000e)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

        [DispId(0x60020010)]
        string Description { [DispId(0x60020010), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020010)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }

        /// <summary>
        /// The five model properties are read-only and return interface pointers that the runtime
        /// wraps; there is no setter, so a model is reached through its object, not replaced.
        /// </summary>
        [DispId(0x60020012)]
        BursaWolf BursaWolf { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020012)] get; }

        [DispId(0x60020013)]
        ComplexPolynomial ComplexPolynomial { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020013)] get; }

        [DispId(0x60020014)]
        MultipleRegression MultipleRegression { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020014)] get; }

        [DispId(0x60020015)]
        SecondDegreePolynomial SecondDegreePolynomial { [DispId(0x60020015), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(0x60020016)]
        StandardMolodensky StandardMolodensky { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020016)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Returns a string collection; GeodeticDatumStrings below has the same type for the datum
        /// names.
        /// </summary>
        [DispId(0x60020017)]
        DGMStringCollection DatumTransModelTypeStrings { [DispId(0x60020017), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(0x60020018)]
        DGMStringCollection GeodeticDatumStrings { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020018)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Without PreserveSig, a failing HRESULT from any method on this interface is raised as a
        /// managed exception, unlike the PreserveSig methods declared on DGMCoordSystem.
        /// </summary>
        [DispId(0x60020019), MethodImpl(MethodImplOptions.InternalCall)]
        void CopyTo([In, MarshalAs(UnmanagedType.Interface)] DGMDatumTransformation DatumTransformationDest);
        /// <summary>
        /// Same argument shape as the coordinate-system version, with the result returned through
        /// the out flag.
        /// </summary>
        [DispId(0x6002001a), MethodImpl(MethodImplOptions.InternalCall)]
        void IsTransformationValid([In, MarshalAs(UnmanagedType.I4)] CSPointConstants InputPointType, [In, MarshalAs(UnmanagedType.I4)] int InputSpaceID, [In, MarshalAs(UnmanagedType.I4)] CSPointConstants OutputPointType, [In, MarshalAs(UnmanagedType.I4)] int OutputSpaceID, out bool IsValid);
        /// <summary>
        /// Points is marshaled in and out, so converted values come back in the caller's array;
        /// Count gives how many points to convert.
        /// </summary>
        [DispId(0x6002001b), MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoints([In, MarshalAs(UnmanagedType.I4)] CSPointConstants InputPointType, [In, MarshalAs(UnmanagedType.I4)] int InputSpaceID, [In, MarshalAs(UnmanagedType.I4)] CSPointConstants OutputPointType, [In, MarshalAs(UnmanagedType.I4)] int OutputSpaceID, [In, MarshalAs(UnmanagedType.I4)] int Count, [In, Out] Array Points);
        /// <summary>
        /// X, Y and Z are passed by reference in both directions, so the caller's variables receive
        /// the converted coordinate.
        /// </summary>
        [DispId(0x6002001c), MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoint([In, MarshalAs(UnmanagedType.I4)] CSPointConstants InputPointType, [In, MarshalAs(UnmanagedType.I4)] int InputSpaceID, [In, MarshalAs(UnmanagedType.I4)] CSPointConstants OutputPointType, [In, MarshalAs(UnmanagedType.I4)] int OutputSpaceID, [In, Out] ref double X, [In, Out] ref double Y, [In, Out] ref double Z);
    }
}
