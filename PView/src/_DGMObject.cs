/*
 * A dual COM interface with one member, IsEqual. It passes another object as an IDispatch pointer
 * and gets back a bool computed by the COM side.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PView
{
    [Guid("5B348313-B0EB-11CF-99A2-08003601E42C"), TypeLibType(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), ComImport]
    public interface _DGMObject
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
        bool IsEqual([In, MarshalAs(UnmanagedType.IDispatch)] object Object);
    }
}
