/*
 * Declares a COM-imported dual dispatch collection of StyleDefinition objects. It can be indexed,
 * enumerated with foreach, appended to and removed from. Indices are passed as objects marshaled
 * as VARIANTs, so the COM side decides which key types it accepts, such as a number or a name.
 */
namespace PView
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;
    
    
    [ComImport()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [GuidAttribute("09713450-9D72-11D5-9283-0000E22B9EF0")]
    public interface _StyleDefinitions : System.Collections.IEnumerable
    {
        StyleDefinition this[object index] { get; }
        
        /// <summary>
        /// Dispatch id -4 is the COM enumerator slot. The custom marshaler adapts the returned
        /// IEnumVARIANT to IEnumerator, which lets foreach work.
        /// </summary>
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [DispIdAttribute(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
        
        /// <summary>
        /// vBeforeIndex is an optional VARIANT. Leaving it out passes Type.Missing to the COM
        /// object.
        /// </summary>
        [DispIdAttribute(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Append([In()] [MarshalAs(UnmanagedType.Interface)] PView.StyleDefinition pStyleDefinition, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object vBeforeIndex);
        
        /// <summary>
        /// Unlike _StyleProperties.Delete, this removal method returns a StyleDefinition, marshaled
        /// as a COM interface.
        /// </summary>
        [DispIdAttribute(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        PView.StyleDefinition Remove([MarshalAs(UnmanagedType.Struct)] [In()] object vIndex);
    }
}
