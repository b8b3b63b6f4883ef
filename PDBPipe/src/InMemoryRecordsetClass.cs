/*
 * Wraps a creatable COM class, bound by its Guid, that implements IInMemoryRecordset and
 * InMemoryRecordset. Creating it with new creates the native object, and each extern method
 * forwards to that object. Both methods shown return a GField as a COM interface.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("3DCB2382-3BF0-11D1-9211-006097383187")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate)]
    public class InMemoryRecordsetClass : IInMemoryRecordset, InMemoryRecordset
    {
        /// <summary>
        /// Each of the four arguments is marked optional and marshaled as a VARIANT, so a caller
        /// may leave any of them out; AddReadWriteField takes the same four.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GField AddReadOnlyField([Optional][In][MarshalAs(UnmanagedType.Struct)] object Collating, [Optional][In][MarshalAs(UnmanagedType.Struct)] object SourceDatabase, [Optional][In][MarshalAs(UnmanagedType.Struct)] object SourceTable, [Optional][In][MarshalAs(UnmanagedType.Struct)] object SourceField);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [DispId(1610743810)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GField AddReadWriteField([Optional][In][MarshalAs(UnmanagedType.Struct)] object Collating, [Optional][In][MarshalAs(UnmanagedType.Struct)] object SourceDatabase, [Optional][In][MarshalAs(UnmanagedType.Struct)] object SourceTable, [Optional][In][MarshalAs(UnmanagedType.Struct)] object SourceField);
    }
}
#pragma warning restore 1591
