/*
 * Delegate matching _ILegendEvents.BeforeLegendEntryAppend. The entry, collection and index are
 * input-only, and every handler must assign pvbCancel. When several handlers are combined, the
 * caller sees only the last one's value.
 */
namespace PView
{
    using System.Runtime.CompilerServices;
    
    
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ILegendEvents_BeforeLegendEntryAppendEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] PView.LegendEntries pobjLegendEntries, [System.Runtime.InteropServices.InAttribute()] int lIndex, out bool pvbCancel);
}
