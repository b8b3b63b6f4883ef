/*
 * Declares the hidden dual interface of a set of displayed objects. Callers can add, remove and
 * clear members, test membership, set one display color for the set, read a range and enumerate
 * the objects. Objects travel as IDispatch, so any COM object can be passed in.
 */
namespace PView
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, Guid("27D11EC1-C876-11CF-AF3A-08003601DC84"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    public interface _DGMDisplayedObjects : IEnumerable
    {
        int Count { get; }
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetDisplayColor([In] int displayColor);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)] [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([In, MarshalAs(UnmanagedType.Struct)] object index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        void Add([In, MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void Remove([In, MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
        /// <summary>
        /// Membership comes back through an out bool instead of a return value, so the result
        /// cannot be used inline.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void IsMember([In, MarshalAs(UnmanagedType.IDispatch)] object pGMObject, out bool pMember);
        /// <summary>
        /// The range comes back as six doubles in one call: the first point's x, y and z, then the
        /// second point's.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetRange(out double x1, out double y1, out double z1, out double x2, out double y2, out double z2);
        /// <summary>
        /// This enumerator is marked restricted rather than just hidden. C# foreach still reaches
        /// it through IEnumerable, with the marshaler wrapping IEnumVARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
