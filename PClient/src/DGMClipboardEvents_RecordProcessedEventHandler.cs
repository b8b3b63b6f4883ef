/*
 * Delegate matching RecordProcessed one to one, so .NET handlers can subscribe to that callback.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DGMClipboardEvents_RecordProcessedEventHandler([In] int lProcessedRecords, [MarshalAs(UnmanagedType.BStr), In] string ErrorMessage, out bool vbCancelRemainingRecords);
}
