/*
 * Delegate matching AfterConnect, receiving the connection and the canceled flag.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DGMConnectionsEvents_AfterConnectEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, [In] bool canceled);
}
