/*
 * Declares the hidden dual interface of a COM style that exposes only Copy.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, Guid("3FD99C41-1D62-11D0-99B7-08003601E42C"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    public interface _DGMAnyStyle : _DGMStyleBase
    {
        /// <summary>
        /// Redeclared with new because a COM interop interface does not inherit its base's vtable
        /// slots; pNewStyle travels both ways.
        /// </summary>
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void Copy([In, MarshalAs(UnmanagedType.IDispatch), Out] ref object pNewStyle);
    }
}
