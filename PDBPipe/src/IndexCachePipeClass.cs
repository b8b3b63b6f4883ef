/*
 * Wraps a creatable COM pipe class that also raises the events of _IndexCachePipeEvents, which
 * .NET code subscribes to through _IndexCachePipeEvents_Event. CreateIndex returns a GIndex, and
 * ActivateIndex takes its argument as a VARIANT.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("09713388-9D72-11D5-9283-0000E22B9EF0")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("PDBPipe._IndexCachePipeEvents\0\0")]
    public class IndexCachePipeClass : DGMIndexCachePipe, IndexCachePipe, _IndexCachePipeEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GIndex CreateIndex([Optional][In][MarshalAs(UnmanagedType.Struct)] object Name);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [DispId(7)]
        public virtual extern void ActivateIndex([In][MarshalAs(UnmanagedType.Struct)] object vbstrIndex);
    }
}
#pragma warning restore 1591
