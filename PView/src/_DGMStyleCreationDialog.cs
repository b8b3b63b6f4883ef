/*
 * A COM style creation dialog whose only call, DoModal, returns an int whose meaning the COM
 * object defines.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType((System.Int16) 4304), Guid("A3745387-E404-11CF-99AF-08003601E42C")]
    public interface _DGMStyleCreationDialog
    {
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall)]
        int DoModal();
    }
}
