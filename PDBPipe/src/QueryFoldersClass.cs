/*
 * Wraps a creatable COM collection of QueryFolder objects, enumerable from .NET and changed
 * through Append and Remove. It follows the same pattern as QueriesClass, with the same DispIds
 * but a different item type.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("7BD2C6F1-4324-11D0-AB67-08003601B92F")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class QueryFoldersClass : _DGMQueryFolders, QueryFolders, System.Collections.IEnumerable
    {
        /// <summary>
        /// DispId -4 marks the standard enumeration member, and the custom marshaler adapts the COM
        /// enumerator into an IEnumerator for foreach.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc((short)64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        public virtual extern void Append([In][MarshalAs(UnmanagedType.Interface)] QueryFolder pQueryFolder);
        
        /// <summary>
        /// Remove takes any VARIANT-compatible index and leaves its meaning to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743812)]
        public virtual extern void Remove([In][MarshalAs(UnmanagedType.Struct)] object index);
    }
}
#pragma warning restore 1591
