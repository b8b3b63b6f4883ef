/*
 * Declares the hidden dual interface of an area style, whose only member is Copy.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, Guid("A374538C-E404-11CF-99AF-08003601E42C"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    public interface _DGMAreaStyle : _DGMStyleBase
    {
        /// <summary>
        /// Copy is restated at DispId 0x60020001 so that it holds a slot in this interface's own
        /// layout.
        /// </summary>
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void Copy([In, MarshalAs(UnmanagedType.IDispatch), Out] ref object pNewStyle);
    }
}
