/*
 * Delegate matching BeforeAppend; the handler must assign cancel before it returns.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DGMConnectionsEvents_BeforeAppendEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object pConnection, out bool cancel);
}
