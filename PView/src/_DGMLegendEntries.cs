/*
 * Declares the hidden dual interface of a legend's entry collection. It has a count, an indexer
 * that takes a VARIANT index, and calls to insert, move, remove and enumerate entries.
 */
namespace PView
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, Guid("45BC1730-92F0-11CF-BED2-08003601E3E7"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    public interface _DGMLegendEntries : IEnumerable
    {
        int Count { get; }
        /// <summary>
        /// The index is typed as object, so a boxed value of any type crosses to COM as a VARIANT.
        /// </summary>
        LegendEntry this[object index] { get; }
        /// <summary>
        /// BeforeIndex and AfterIndex are both optional; pass Type.Missing for any you leave out.
        /// The entry itself is passed as IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020002)]
        void Append([In, MarshalAs(UnmanagedType.IDispatch)] object LegendEntry, [Optional, MarshalAs(UnmanagedType.Struct), In] object BeforeIndex, [MarshalAs(UnmanagedType.Struct), Optional, In] object AfterIndex);
        [DispId(0x60020003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Move([In, MarshalAs(UnmanagedType.IDispatch)] object LegendEntry, [MarshalAs(UnmanagedType.Struct), In, Optional] object BeforeIndex, [MarshalAs(UnmanagedType.Struct), Optional, In] object AfterIndex);
        /// <summary>
        /// Remove returns the removed entry late-bound as IDispatch, whereas the indexer returns a
        /// typed LegendEntry.
        /// </summary>
        [DispId(0x60020004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.IDispatch)]
        object Remove([In, MarshalAs(UnmanagedType.Struct)] object index);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
