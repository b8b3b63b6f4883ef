/*
 * Declares the COM source interface for legend events. They come in Before/After pairs for
 * appending, moving, removing and changing entries, plus a pair for changing the legend itself.
 * Each Before method returns an out bool cancel flag, and the matching After method receives a
 * bool flag. The delegate types in this namespace with the same names repeat these ten signatures
 * one for one.
 */
namespace PView
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [ComImport()]
    [GuidAttribute("CF011968-1083-4ADD-8814-B77F430F0C25")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface _ILegendEvents
    {
        
        /// <summary>
        /// pvbCancel is an out parameter, so a handler must assign it before returning.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BeforeLegendEntryAppend([In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntries pobjLegendEntries, [In()] int lIndex, [Out()] out bool pvbCancel);
        
        /// <summary>
        /// Unlike the other entry After events, this one gets no collection or index, only the
        /// entry and the cancelled flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AfterLegendEntryAppend([In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [In()] bool vbCancelled);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BeforeLegendEntryMove([In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntries pobjLegendEntries, [In()] int lIndex, [Out()] out bool pvbCancel);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AfterLegendEntryMove([In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntries pobjLegendEntries, [In()] int lIndex, [In()] bool vbCancel);
        
        /// <summary>
        /// The Before event passes only the entry and the cancel flag. The After event also passes
        /// the collection and the index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BeforeLegendEntryRemove([In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [Out()] out bool pvbCancel);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AfterLegendEntryRemove([In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntries pobjLegendEntries, [In()] int lIndex, [In()] bool vbCancel);
        
        /// <summary>
        /// shChangeType is a short whose values are defined by the COM source, not by this
        /// interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BeforeLegendEntryChange([In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [In()] short shChangeType, [Out()] out bool pvbCancel);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AfterLegendEntryChange([In, MarshalAs(UnmanagedType.Interface)] PView.LegendEntry pobjLegendEntry, [In()] short shChangeType, [In()] bool vbCancel);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BeforeLegendChange([In()] short shChangeType, [Out()] out bool pvbCancel);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AfterLegendChange([In()] short shChangeType, [In()] bool vbCancel);
    }
}
