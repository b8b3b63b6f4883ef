/*
 * Declares a COM-imported dual dispatch collection of StyleProperty objects. It supports indexing,
 * foreach enumeration, adding a property by name and deleting one by index.
 */
namespace PView
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;
    
    
    [ComImport()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [GuidAttribute("0971344F-9D72-11D5-9283-0000E22B9EF0")]
    public interface _StyleProperties : System.Collections.IEnumerable
    {
        StyleProperty this[object index] { get; }
        
        /// <summary>
        /// Dispatch id -4 is the COM enumerator slot, and the custom marshaler turns IEnumVARIANT
        /// into IEnumerator for foreach.
        /// </summary>
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [DispIdAttribute(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
        
        /// <summary>
        /// The name goes over as a BSTR, and the resulting StyleProperty comes back through the
        /// interface marshaler.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispIdAttribute(2)]

        [MethodImpl(MethodImplOptions.InternalCall)]
        PView.StyleProperty Add([MarshalAs(UnmanagedType.BStr)] [In()] string bstrName);

        /// <summary>
        /// Delete returns nothing. Its index is a VARIANT, so the key types it accepts are decided
        /// on the COM side.
        /// </summary>
        [DispIdAttribute(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete([MarshalAs(UnmanagedType.Struct)] [In()] object vIndex);
    }
}
