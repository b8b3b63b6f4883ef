/*
 * Delegate matching BeforeDisconnect; the handler must assign cancel before it returns.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DGMConnectionEvents_BeforeDisconnectEventHandler(out bool cancel);
}
