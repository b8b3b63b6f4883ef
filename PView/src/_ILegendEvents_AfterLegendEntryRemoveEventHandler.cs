/*
 * Delegate matching _ILegendEvents.AfterLegendEntryRemove. Its input-only parameters are the entry
 * and the entries collection, both marshaled as COM interfaces, then the index and the cancel
 * flag. ComVisible(false) keeps it hidden from COM.
 */
namespace PView
{
    using System.Runtime.CompilerServices;
    
    
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ILegendEvents_AfterLegendEntryRemoveEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] PView.LegendEntries pobjLegendEntries, [System.Runtime.InteropServices.InAttribute()] int lIndex, [System.Runtime.InteropServices.InAttribute()] bool vbCancel);
}
