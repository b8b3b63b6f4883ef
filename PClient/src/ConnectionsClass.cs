/*
 * Exposes a creatable COM collection of Connection objects to .NET, with no logic on the .NET
 * side. The runtime implements every member and passes each call to the native object through the
 * listed DispId. The class also names DGMConnectionsEvents as its event source, so handlers
 * attached through the event interface receive that interface's callbacks.
 */
namespace PClient
{
    using PBasic;
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    /// <summary>
    /// DefaultMember("Item"), together with DispId 0 on Item, makes Item the default member for
    /// late-bound callers.
    /// </summary>
    [ComImport, DefaultMember("Item"), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("DCDADEB0-DCC9-11CF-A1A2-08003601D502"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("PClient.DGMConnectionsEvents\0\0")]
    public class ConnectionsClass : DGMConnections, PClient.Connections, DGMConnectionsEvents_Event, IEnumerable
    {
        /// <summary>
        /// 1610743813 is 0x60020005, the DispId that DGMConnections gives Add, and the two values
        /// must stay equal; the same pairing holds for Append, Delete and Remove.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610743813), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern Connection Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610743817)]
        public virtual extern void Append([MarshalAs(UnmanagedType.Interface), In] Connection Connection);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern Connection Item([MarshalAs(UnmanagedType.Struct), In] object index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610743815), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Delete([MarshalAs(UnmanagedType.Struct), In] object index);
        /// <summary>
        /// DispId -4 marks the standard enumerator, and the custom marshaler wraps the native
        /// IEnumVARIANT as an IEnumerator so that foreach works over the collection.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern IEnumerator GetEnumerator();
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610743818), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern Connection Remove([MarshalAs(UnmanagedType.Struct), In] object index);
    }
}
