/*
 * Wraps a creatable COM collection of SortKey objects that implements _DGMSortCriteriaColl; Append
 * takes a key as an interface pointer.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("781ADEE1-1D38-11D0-AB35-08003601B92F")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class SortKeysClass : _DGMSortCriteriaColl, SortKeys
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743810)]
        public virtual extern void Append([In][MarshalAs(UnmanagedType.Interface)] SortKey pSortCriteria);
        
        /// <summary>
        /// Remove selects an entry by an int and hands a SortKey back through the out parameter
        /// rather than as a return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        public virtual extern void Remove([In] int WhichOne, [MarshalAs(UnmanagedType.Interface)] out SortKey ppSortCriteria);
    }
}
#pragma warning restore 1591
