/*
 * Declares the dual COM interface for the connection collection: add by name, append an existing
 * Connection, look up, delete or remove by VARIANT index, and enumerate. ConnectionsClass
 * implements it with the same DispIds in decimal form, so a call through either type reaches the
 * same native member.
 */
namespace PClient
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("49FE36F0-DCCA-11CF-A1A2-08003601D502"), DefaultMember("Item")]
    public interface DGMConnections : IEnumerable
    {
        /// <summary>
        /// 0x60020005 equals 1610743813, the decimal DispId that ConnectionsClass uses for Add.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020005), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Connection Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Connection Item([MarshalAs(UnmanagedType.Struct), In] object index);
        /// <summary>
        /// Delete returns nothing, while Remove returns a Connection; both take a VARIANT index.
        /// </summary>
        [DispId(0x60020007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Delete([MarshalAs(UnmanagedType.Struct), In] object index);
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        IEnumerator GetEnumerator();
        /// <summary>
        /// Append takes an existing Connection object, whereas Add takes only a name and returns a
        /// Connection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020009)]
        void Append([MarshalAs(UnmanagedType.Interface), In] Connection Connection);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002000a)]
        Connection Remove([MarshalAs(UnmanagedType.Struct), In] object index);
    }
}
