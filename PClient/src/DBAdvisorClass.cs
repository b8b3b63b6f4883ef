/*
 * Wraps a creatable COM class for change tracking, with no logic on the .NET side. Listeners
 * register and get an id back, modifications are logged per table with an int change-type code,
 * and logged changes can be read back per table or broadcast. The runtime passes every call to the
 * native object by its DispId. GetAdvisorInfo reports a session id and two watermarks, and
 * GetDatabaseChanges accepts parameters of the same names as optional VARIANTs.
 */
namespace PClient
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden), Guid("C3EF9191-DB1A-11CF-B334-08003601C5B4"), ClassInterface(ClassInterfaceType.None)]
    public class DBAdvisorClass : IDBAdvisor, PClient.DBAdvisor
    {
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void BeginTrans();
        /// <summary>
        /// Keep the id written to plListenerID, because RemoveListener takes an int listener id to
        /// unregister.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void AddListener([MarshalAs(UnmanagedType.Interface), In] IDBAdvisorCallback punkListener, out int plListenerID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(11), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void CommitTrans();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        public virtual extern void GetAdvisorInfo(out int plSessionID, out int plLocalWaterMark, out int plGlobalWaterMark);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(15), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern GMCollectionReadOnly GetOriginatingPipes();
        /// <summary>
        /// Keys and change types come back as VARIANTs. Any of the three trailing optional VARIANTs
        /// may be left out, and interop then sends them as missing values.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void GetDatabaseChanges([MarshalAs(UnmanagedType.BStr), In] string bstrTableName, [MarshalAs(UnmanagedType.Struct)] out object pvaKeys, [MarshalAs(UnmanagedType.Struct)] out object pvaChangeType, [MarshalAs(UnmanagedType.Struct), Optional, In] object vlSessionID, [MarshalAs(UnmanagedType.Struct), Optional, In] object vlLocalWaterMark, [MarshalAs(UnmanagedType.Struct), Optional, In] object vlGlobalWaterMark);
        /// <summary>
        /// The recordset travels through a ref IDispatch parameter, so the native call can replace
        /// the variable the caller passed in.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(14)]
        public virtual extern void GetCoordSystemRecordset([MarshalAs(UnmanagedType.BStr), In] string bstrGUID, [MarshalAs(UnmanagedType.IDispatch), In] ref object ppGRecordsetCoordSystem);
        /// <summary>
        /// Keys travel as a VARIANT, so one call can carry whatever key shape the native side
        /// accepts, while the change kind is a plain int code.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void LogModification([MarshalAs(UnmanagedType.BStr), In] string bstrTableName, [MarshalAs(UnmanagedType.Struct), In] object vKeys, [In] int lChangeType);
        /// <summary>
        /// Takes a plain bool, unlike DGMConnection.BroadcastDatabaseChanges, which takes its
        /// local-only flag as an optional VARIANT.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Broadcast([In] bool vbLocalOnly);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Rollback();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveListener([In] int lListenerID);
    }
}
