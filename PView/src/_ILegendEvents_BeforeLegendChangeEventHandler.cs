/*
 * Delegate matching _ILegendEvents.BeforeLegendChange. Each handler must assign the out cancel
 * flag.
 */
namespace PView
{
    using System.Runtime.CompilerServices;
    
    
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ILegendEvents_BeforeLegendChangeEventHandler([System.Runtime.InteropServices.InAttribute()] short shChangeType, out bool pvbCancel);
}
