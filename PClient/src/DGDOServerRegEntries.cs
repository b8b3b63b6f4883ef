/*
 * Declares the dual dispatch interface for a collection of GDOServerRegEntry items; it offers only
 * lookup by VARIANT index and enumeration.
 */
namespace PClient
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("5B5DB730-02AA-11D0-A1AE-08003601D502"), DefaultMember("Item")]
    public interface DGDOServerRegEntries : IEnumerable
    {
        /// <summary>
        /// DispId 0 with DefaultMember("Item") makes Item the default member. The index is a
        /// VARIANT, so any type can be passed and the native side interprets it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        GDOServerRegEntry Item([MarshalAs(UnmanagedType.Struct), In] object index);
        /// <summary>
        /// DispId -4 marks the standard enumerator, and the custom marshaler wraps it as an
        /// IEnumerator for foreach.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        IEnumerator GetEnumerator();
    }
}
