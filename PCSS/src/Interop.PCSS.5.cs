/*
 * Declares COM bindings that let managed code drive a native coordinate-system component: a
 * manager that hands out its unit, projection, geographic and paper spaces and converts points
 * between spaces, a creatable collection of single-parameter constraints, and an enumerable
 * collection of links. Every member is an InternalCall stub, so the runtime forwards each call to
 * the COM object by its DispId and no managed logic runs here.
 */
namespace PCSS
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Calls go through IDispatch by DispId, so each DispId below must match the native type
    /// library or the call reaches the wrong member.
    /// </summary>
    [ComImport(), Guid("06E855C0-49A2-11CE-9CB5-08003601C1AF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface RefSpaceMgr
    {
        [DispId(3)]
        UnitAndFormatSpec UnitFormatSpec
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)] [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(4)]
        ProjSpace ProjSpace
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)] [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(5)]
        GeogSpace GeogSpace
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)] [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [DispId(6)]
        PaperSpace PaperSpace
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)] [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Both ends of the conversion are named by a point-type constant plus an integer space ID.
        /// Points is marshaled in and out, so the first Count points in the caller's array are
        /// overwritten with the converted values.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        void TransformPoints([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, [In] int Count, [In, Out] System.Array Points);
        /// <summary>
        /// Single-point form: X, Y and Z go in as the input coordinates and come back holding the
        /// output coordinates, so callers should keep copies if they need the originals.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(101)]
        void TransformPoint([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, [In, Out] ref double X, [In, Out] ref double Y, [In, Out] ref double Z);
        /// <summary>
        /// FHidden only hides this from type-library browsers; it stays callable, and the file name
        /// is passed as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(102), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void LoadUsingPrimaryFromMGEfile([In, MarshalAs(UnmanagedType.BStr)] string MGEfileName);
        /// <summary>
        /// The method returns void, so the convergence value arrives only through the out
        /// parameter.
        /// </summary>
        [DispId(103), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void GetMeridianConvergence([In] double Longitude, [In] double Latitude, [In] double Height, out double MeridianConvergence);
        /// <summary>
        /// Takes the same four space arguments as TransformPoint(s), so a caller can test a pairing
        /// before converting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(104)]
        void IsTransformationValid([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, out bool IsValid);
        /// <summary>
        /// All three scale factors come back through out parameters for the given longitude,
        /// latitude and height.
        /// </summary>
        [DispId(105), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void GetScaleFactors([In] double Longitude, [In] double Latitude, [In] double Height, out double K, out double H, out double S);
    }

    /// <summary>
    /// ClassInterfaceType.None with FCanCreate means new creates the COM object by this CLSID and
    /// no class interface is generated, so calls go through the implemented interfaces.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, Guid("0FDDA0F9-F967-11D0-BC0C-080036EA3003"), DefaultMember("Item"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class SingleParameterConstraintsClass : DGMSingleParameterConstraints, SingleParameterConstraints, System.Collections.IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SingleParameterConstraint Add();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020002)]
        public virtual extern void Delete([In] int index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020003)]
        public virtual extern void DeleteAll();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SingleParameterConstraint Item([In] int index);
        /// <summary>
        /// DispId -4 is the standard new-enum member; the custom marshaler wraps the returned COM
        /// enumerator as an IEnumerator so foreach works.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }

    [ComImport(), Guid("7080A268-80F3-11CF-A183-08003601D502"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), DefaultMember("Item")]
    public interface TransLinks : System.Collections.IEnumerable
    {
        [DispId(3)]
        int Count
        {
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
            get;
        }

        /// <summary>
        /// Besides the link itself, the caller says whether to strengthen it and in which
        /// transformation direction.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        void Append([In, MarshalAs(UnmanagedType.Interface)] Link lpLink, [In] bool Strengthen, [In] CSTransDirectionConstants DirectionToStrengthen);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0)] [return: MarshalAs(UnmanagedType.Interface)]
        Link Item([In] int index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x65)]
        void RemoveAll();
        /// <summary>
        /// new hides IEnumerable.GetEnumerator so the marshaled COM enumerator is the one used.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
    }
}
