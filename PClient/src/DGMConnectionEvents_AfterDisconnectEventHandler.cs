/*
 * Delegate matching AfterDisconnect, carrying whether the disconnect was canceled.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DGMConnectionEvents_AfterDisconnectEventHandler([In] bool canceled);
}
