/*
 * Declares a dispatch-only COM interface with two read-only properties: a linked object returned
 * late-bound, and a link type.
 */
namespace PCSS {
    using System;
    using System.Runtime.InteropServices;

    
    /// <summary>
    /// Calls go through IDispatch::Invoke using the DispIds below. Those numbers, not member order,
    /// must match what the object expects.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [Guid("7080A26A-80F3-11CF-A183-08003601D502")]
[System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
[System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
public interface Link {
        
        /// <summary>
        /// The object arrives as an IDispatch pointer wrapped as object, so its members can only be
        /// reached late-bound, for example through dynamic.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        object LinkObject {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            get;
        }
        
        /// <summary>
        /// There is no setter, so the type cannot be changed through this interface. Links.Add is
        /// where a type is supplied.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        PCSS.CSTransformLinkConstants Type {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
    }

}
