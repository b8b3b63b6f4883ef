/*
 * Declares a read-only dispatch collection of strings. It exposes Count, an int-indexed Item that
 * returns a BSTR, and an enumerator, and it has no members for adding or removing entries.
 */
namespace PCSS {

    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Reflection;
    
    /// <summary>
    /// DefaultMember Item matches Item's DispId 0, so late-bound code can index the collection
    /// without naming Item.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [Guid("887BC702-D9A4-11CE-9656-08003601C1AF")]
[System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
[System.Reflection.DefaultMemberAttribute("Item")]
[System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
public interface ProjAlgorithmStrings : System.Collections.IEnumerable {
        
        /// <summary>
        /// Read-only, with no setter. It gives the number of entries Item can return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int Count {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Takes a plain int index rather than a VARIANT, unlike ObservationsClass.Item. Whether
        /// the first entry is at 0 or 1 is set by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string Item([System.Runtime.InteropServices.In()] int index);
        
        /// <summary>
        /// Obtained through DispId -4 and converted by the custom marshaler. The new keyword makes
        /// foreach use this version, which yields each string as an object to cast.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, 
            MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new System.Collections.IEnumerator GetEnumerator();
    }

}
