/*
 * Event interface with one callback that reports a processed-record count and an error message.
 * The out bool the handler assigns is marshaled back to the object that raised the event.
 */
namespace PClient
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsDual), Guid("915B6017-C714-4863-A0F2-BB2922662742"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface DGMClipboardEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RecordProcessed([In] int lProcessedRecords, [MarshalAs(UnmanagedType.BStr), In] string ErrorMessage, out bool vbCancelRemainingRecords);
    }
}
