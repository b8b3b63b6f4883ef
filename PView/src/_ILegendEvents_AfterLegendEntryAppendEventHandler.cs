/*
 * Delegate matching _ILegendEvents.AfterLegendEntryAppend. It receives the entry, marshaled as a
 * COM interface, and the cancelled flag. ComVisible(false) keeps it out of COM.
 */
namespace PView
{
    using System.Runtime.CompilerServices;
    
    
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ILegendEvents_AfterLegendEntryAppendEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [System.Runtime.InteropServices.InAttribute()] bool vbCancelled);
}
