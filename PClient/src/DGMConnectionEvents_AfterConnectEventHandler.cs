/*
 * Delegate matching AfterConnect, carrying whether the connect was canceled.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DGMConnectionEvents_AfterConnectEventHandler([In] bool canceled);
}
