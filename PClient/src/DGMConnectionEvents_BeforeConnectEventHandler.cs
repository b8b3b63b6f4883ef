/*
 * Delegate matching BeforeConnect; the handler must assign cancel before it returns.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DGMConnectionEvents_BeforeConnectEventHandler(out bool cancel);
}
