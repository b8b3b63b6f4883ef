/*
 * Declares the hidden dual interface of a color scheme, whose colors are read and written as a
 * single VARIANT.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, Guid("8BEF86E0-366F-11D0-A5F7-080036534602"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    public interface _DGMColorScheme
    {
        [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Struct)]
        object get_Colors();
        /// <summary>
        /// Shares DispId 0x60020006 with get_Colors, so the two form one property; the VARIANT is
        /// passed by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020006)]
        void set_Colors([In, MarshalAs(UnmanagedType.Struct)] ref object pvsaColorScheme);
    }
}
