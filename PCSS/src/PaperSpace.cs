/*
 * Declares a dispatch-only COM interface with two read-write properties: a double named as a
 * nominal map scale denominator and an array named as a projection-to-paper matrix. Each getter
 * and setter shares its property's DispId, and IDispatch tells them apart by the property-get or
 * property-put flag.
 */
namespace PCSS {
    using System;
    using System.Runtime.InteropServices;

    
    /// <summary>
    /// Binding is late through IDispatch, so the DispIds 1 and 2 must stay as they are for calls to
    /// reach the right property.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [Guid("D74800A1-3762-11D0-AF9C-08003601E529")]
[System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
[System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
public interface PaperSpace {
        
        /// <summary>
        /// A plain double, read and written through DispId 1. The setter takes it as an input-only
        /// parameter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        double NominalMapScaleDenominator {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// The array crosses as a SAFEARRAY inside a VARIANT. Its element type and shape come from
        /// the COM object, so callers should inspect the returned Array rather than assume a
        /// layout.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        System.Array ProjectionToPaperMatrix {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }

}
