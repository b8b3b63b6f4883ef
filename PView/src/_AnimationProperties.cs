/*
 * Declares a dual COM collection interface for animation properties, with insertion, removal and
 * enumeration. Members must stay in their declared order, because early-bound calls go through the
 * interface's vtable slots.
 */
namespace PView
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, Guid("097134DF-9D72-11D5-9283-0000E22B9EF0"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    public interface _AnimationProperties : IEnumerable
    {
        /// <summary>
        /// The new keyword hides IEnumerable.GetEnumerator. That way this declaration, with DispId
        /// -4 and the marshaler that wraps IEnumVARIANT, is the one that fills the COM slot.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// vBeforeIndex is optional; pass Type.Missing to leave it out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void Append([In, MarshalAs(UnmanagedType.Interface)] AnimationProperty pAnimationProperty, [Optional, MarshalAs(UnmanagedType.Struct), In] object vBeforeIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)] [return: MarshalAs(UnmanagedType.Interface)]
        AnimationProperty Remove([In, MarshalAs(UnmanagedType.Struct)] object vIndex);
    }
}
