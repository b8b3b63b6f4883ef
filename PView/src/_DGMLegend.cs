/*
 * Declares the hidden dual interface of a legend. It gives access to the legend's entry
 * collection, a copy returned as a Legend interface, and hidden Fit and Refresh calls that take no
 * arguments and return nothing.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, Guid("C78A2621-9165-11CF-BED2-08003601E3E7"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    public interface _DGMLegend
    {
        /// <summary>
        /// The property is read-only; entries are changed through the collection it returns.
        /// </summary>
        LegendEntries LegendEntries { get; }
        [DispId(0x60020017), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)]
        Legend Copy();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020018), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Fit();
        [DispId(0x60020019), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Refresh();
    }
}
