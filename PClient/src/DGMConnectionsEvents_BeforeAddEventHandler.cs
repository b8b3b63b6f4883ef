/*
 * Delegate matching BeforeAdd; it gets only a name and must assign cancel.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DGMConnectionsEvents_BeforeAddEventHandler([MarshalAs(UnmanagedType.BStr), In] string ConnectionName, out bool cancel);
}
