/*
 * Declares the hidden dual collection interface of color schemes. Callers can add a scheme, take
 * one out by a VARIANT index and get it back, or walk all of them with foreach.
 */
namespace PView
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, Guid("2924A570-365A-11D0-A5F7-080036534602"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    public interface _DGMColorSchemes : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020002)]
        void Append([In, MarshalAs(UnmanagedType.Interface)] ColorScheme ColorScheme);
        /// <summary>
        /// Because the index is a VARIANT, any boxed value can be passed. The removed scheme comes
        /// back as a ColorScheme interface pointer rather than through IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020003)] [return: MarshalAs(UnmanagedType.Interface)]
        ColorScheme Remove([In, MarshalAs(UnmanagedType.Struct)] object index);
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
