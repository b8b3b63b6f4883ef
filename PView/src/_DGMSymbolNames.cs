/*
 * Declares a COM-imported dual dispatch interface for a collection of strings. .NET callers can
 * read an entry by number or walk the collection with foreach.
 */
namespace PView
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;
    
    
    [ComImport()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    [GuidAttribute("F5709DD4-1420-11D1-B319-08003604E802")]
    public interface _DGMSymbolNames : System.Collections.IEnumerable
    {
        
        /// <summary>
        /// The BSTR result is marshaled into a managed string. The interface sets no bound on
        /// nIndex, so any range check happens inside the COM object.
        /// </summary>
        [DispIdAttribute(1610743809)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string Item([In()] int nIndex);
        
        /// <summary>
        /// Dispatch id -4 is the COM enumerator slot. The custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator, which is what lets foreach work here.
        /// </summary>
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [DispIdAttribute(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
    }
}
