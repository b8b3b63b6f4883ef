/*
 * Declares a dual COM interface with one call that looks up a named value by string and returns it
 * through an out BSTR; the runtime passes the call to the native object by its DispId.
 */
namespace PClient
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsDual), Guid("9DA84491-02A8-11D0-A1AE-08003601D502")]
    public interface DGDOServerRegEntry
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002000b)]
        void GetNativeControlsNamedValue([MarshalAs(UnmanagedType.BStr), In] string Name, [MarshalAs(UnmanagedType.BStr)] out string Value);
    }
}
