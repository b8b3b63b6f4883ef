/*
 * Event interface for the connection collection, with a Before and an After callback for each of
 * add, delete, connect, disconnect, append and remove. Each Before callback carries an out bool
 * cancel; the handler must assign it, and the runtime marshals it back to the raising object. Each
 * After callback receives a canceled flag. Connections arrive as untyped IDispatch objects, so
 * handlers must cast them or use late binding to reach their members.
 */
namespace PClient
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsDual), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("F2A839AA-FCCF-43F4-91B9-21BD4D23E33A")]
    public interface DGMConnectionsEvents
    {
        /// <summary>
        /// Only the connection name is passed here, not a connection object; AfterAdd is the
        /// callback in this pair that receives an object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void BeforeAdd([MarshalAs(UnmanagedType.BStr), In] string ConnectionName, out bool cancel);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void AfterAdd([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, [In] bool canceled);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void BeforeDelete([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, out bool cancel);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AfterDelete([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, [In] bool canceled);
        /// <summary>
        /// In this dual interface the order of declaration sets the vtable slots, so every
        /// Before/After pair must stay where it is.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void BeforeConnect([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, out bool cancel);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AfterConnect([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, [In] bool canceled);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void BeforeDisconnect([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, out bool cancel);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AfterDisconnect([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, [In] bool canceled);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void BeforeAppend([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, out bool cancel);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AfterAppend([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, [In] bool canceled);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void BeforeRemove([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, out bool cancel);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AfterRemove([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, [In] bool canceled);
    }
}
