/*
 * Delegate matching _ILegendEvents.AfterLegendChange. It receives the change type and the cancel
 * flag, and it is hidden from COM.
 */
namespace PView
{
    using System.Runtime.CompilerServices;
    
    
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ILegendEvents_AfterLegendChangeEventHandler([System.Runtime.InteropServices.InAttribute()] short shChangeType, [System.Runtime.InteropServices.InAttribute()] bool vbCancel);
}
