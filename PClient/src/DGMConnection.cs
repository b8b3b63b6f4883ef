/*
 * Declares the dual COM interface for one connection: its text and numeric settings, a read-only
 * status and database, calls to connect and disconnect, and calls to reload the database,
 * broadcast changes and create or list originating pipes. Because the interface is dual, the order
 * of its members sets the vtable slots the native object uses.
 */
namespace PClient
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("AEAC3EB0-DACB-11CF-A1A2-08003601D502"), InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface DGMConnection
    {
        /// <summary>
        /// Reordering, inserting or removing any member of this interface shifts the slots of every
        /// member below it, and calls then reach the wrong native method.
        /// </summary>
        string Location { get; set; }
        string Type { get; set; }
        string Name { get; set; }
        int Mode { get; set; }
        string Description { get; set; }
        int Status { get; }
        GDatabase Database { get; }
        [DispId(0x60020019), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Connect();
        [DispId(0x6002001a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Disconnect();
        /// <summary>
        /// If the argument is omitted, interop sends a missing VARIANT; otherwise pass a bool for
        /// the flag.
        /// </summary>
        [DispId(0x6002001b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void BroadcastDatabaseChanges([MarshalAs(UnmanagedType.Struct), Optional, In] object bLocalOnly);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002001c)]
        void CreateOriginatingPipe([MarshalAs(UnmanagedType.Interface)] out OriginatingPipe OriginatingPipe);
        [DispId(0x6002001d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PostLoadInit();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002001e)]
        void ReloadDatabase();
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020027)]
        GMCollectionReadOnly GetOriginatingPipes();
    }
}
