/*
 * Declares the COM interop interfaces that managed code uses to reach an external geodesy
 * component. GeogSpace is a late-bound IDispatch interface describing a geographic space: the
 * geodetic datum, the ellipsoid, the vertical datum and the ellipsoid's shape figures. Each of
 * these is exposed once as a BSTR and once as a typed value. IGMAltCoordSystemPaths is a
 * collection keyed by name whose Item method hands out path objects. IGMAltCoordSystemPath
 * converts points between spaces identified by a point type and an integer space ID.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PCSS
{
    /// <summary>
    /// Calls go through IDispatch::Invoke by DispId, so each DispId must match the component's type
    /// library while member order does not matter. FNonExtensible means members cannot be added at
    /// run time. DefaultMember makes GeodeticDatumStr the value read or set when a late-bound
    /// caller uses the object itself.
    /// </summary>
    [ComImport,Guid("76416DE1-C82D-11CE-9653-08003601C1AF"),TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible),InterfaceType(ComInterfaceType.InterfaceIsIDispatch),DefaultMember("GeodeticDatumStr")]
    public interface GeogSpace
    {
        /// <summary>
        /// DispId 0 is the dispatch default member, matching the DefaultMember attribute above. The
        /// same datum can also be set as the enum in GeodeticDatumVal under DispId 1.
        /// </summary>
        [DispId(0x0)]
        string GeodeticDatumStr { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x0)] [return: MarshalAs(UnmanagedType.BStr)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x0)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x1)]
        CSGeodeticDatumConstants GeodeticDatumVal { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x1)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x1)] [param: In] set; }
        [DispId(0x2)]
        string EllipsoidStr { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x2)] [return: MarshalAs(UnmanagedType.BStr)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x2)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x3)]
        CSEllipsoidConstants EllipsoidVal { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x3)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x3)] [param: In] set; }
        /// <summary>
        /// TypeLibFunc 0x40 is the FHidden flag, so this string form and PolarRadStr below are
        /// hidden from object browsers but still callable. EquatorialRad carries the same quantity
        /// as a double.
        /// </summary>
        [DispId(0x4)]
        string EquatorialRadStr { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x4)] [TypeLibFunc((short)0x40)] [return: MarshalAs(UnmanagedType.BStr)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x4)] [TypeLibFunc((short)0x40)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x5)]
        double EquatorialRad { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x5)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x5)] [param: In] set; }
        [DispId(0x6)]
        string PolarRadStr { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x6)] [TypeLibFunc((short)0x40)] [return: MarshalAs(UnmanagedType.BStr)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x6)] [TypeLibFunc((short)0x40)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x7)]
        double PolarRad { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x7)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x7)] [param: In] set; }
        /// <summary>
        /// Eccentricity, flattening and inverse flattening each come as a string and double pair,
        /// with consecutive DispIds 8 through 13.
        /// </summary>
        [DispId(0x8)]
        string EccentricityStr { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x8)] [return: MarshalAs(UnmanagedType.BStr)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x8)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x9)]
        double EccentricityVal { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x9)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x9)] [param: In] set; }
        [DispId(0xa)]
        string FlatteningStr { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xa)] [return: MarshalAs(UnmanagedType.BStr)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xa)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0xb)]
        double FlatteningVal { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xb)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xb)] [param: In] set; }
        [DispId(0xc)]
        string FlatteningInverseStr { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xc)] [return: MarshalAs(UnmanagedType.BStr)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xc)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0xd)]
        double FlatteningInverseVal { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xd)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xd)] [param: In] set; }
        /// <summary>
        /// This property and EllipsoidStrings are get-only and return interface pointers, so
        /// callers read these collections from the space but cannot assign them.
        /// </summary>
        [DispId(0xe)]
        GeodeticDatumStrings GeodeticDatumStrings { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xe)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(0xf)]
        EllipsoidStrings EllipsoidStrings { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0xf)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(0x10)]
        string VerticalDatumStr { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x10)] [return: MarshalAs(UnmanagedType.BStr)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x10)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x11)]
        CSVerticalDatumConstants VerticalDatumVal { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x11)] get;[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x11)] [param: In] set; }
        /// <summary>
        /// Unlike the two collections above, the vertical datum strings come back typed as
        /// DGMStringCollection.
        /// </summary>
        [DispId(0x12)]
        DGMStringCollection VerticalDatumStrings { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall),DispId(0x12)] [return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    /// <summary>
    /// This interface is bound through vtable slots rather than IDispatch, so the members must stay
    /// in this order, and the DispId attributes do not affect how managed calls reach the object.
    /// No member has PreserveSig, so a failing HRESULT surfaces as a COMException.
    /// </summary>
    [ComImport,InterfaceType(ComInterfaceType.InterfaceIsIUnknown),Guid("7080A262-80F3-11CF-A183-08003601D502"),TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FOleAutomation)]
    public interface IGMAltCoordSystemPath
    {
        /// <summary>
        /// Links sits before TransLinks in the vtable even though its DispId is higher, and
        /// swapping them would call the wrong slot.
        /// </summary>
        [DispId(4)]
        Links Links { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(3)]
        TransLinks TransLinks { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// Hidden from browsers by TypeLibFunc 0x40, but it can still be read and written like any
        /// other property.
        /// </summary>
        [DispId(5)]
        bool Persist { [MethodImpl(MethodImplOptions.InternalCall)] [TypeLibFunc((short)0x40)] get;[MethodImpl(MethodImplOptions.InternalCall)] [TypeLibFunc((short)0x40)] [param: In] set; }
        /// <summary>
        /// The answer arrives through the out parameter because the marshaler consumes the HRESULT.
        /// The same four leading arguments, point type and space ID for input and then for output,
        /// also open TransformPoints and TransformPoint.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsTransformationValid([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, out bool IsValid);
        /// <summary>
        /// Points is marshaled both in and out, so values the callee writes are visible in the
        /// caller's array after the call. Count is passed separately from the array itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoints([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, [In] int Count, [In, Out] Array Points);
        /// <summary>
        /// Converts a single point in place: X, Y and Z are passed by reference and hold the output
        /// coordinates once the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoint([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, [In, Out] ref double X, [In, Out] ref double Y, [In, Out] ref double Z);
        /// <summary>
        /// Takes no arguments and returns nothing, so a failure shows up only as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RecomputeInternalPaths();
    }

    /// <summary>
    /// Also vtable-bound, so member order is fixed. Entries are added, fetched and deleted by their
    /// string Name. DefaultMember Item lets late-bound callers index the collection by name
    /// directly.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("7080A260-80F3-11CF-A183-08003601D502"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FOleAutomation), DefaultMember("Item")]
    public interface IGMAltCoordSystemPaths
    {
        [DispId(3)]
        int Count { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Add([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AltCoordSystemPath Item([In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Hidden by TypeLibFunc 0x40. The custom marshaler wraps the enumerator returned by the
        /// component as a managed IEnumerator, which lets foreach walk the collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
    }
}
