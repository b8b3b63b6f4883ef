/*
 * Maps three COM source interfaces to .NET delegates. Each __X interface is an IDispatch sink
 * whose method the COM object invokes, and the matching delegate repeats that parameter list
 * without the marshalling attributes. Each __X_Event interface uses ComEventInterface to name the
 * provider type that the runtime uses to connect delegates to that sink.
 */
namespace GMService
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("74389317-A25F-11D1-B8AA-00609738317A"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __PreferenceSet
    {
        /// <summary>
        /// All four parameters are In/Out by reference, so whatever a handler assigns to them is
        /// handed back to the COM caller. The object value travels as a VARIANT.
        /// </summary>
        void Change([In, Out, MarshalAs(UnmanagedType.BStr)] ref string preferenceName, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object preferenceValue, [In, Out] ref short firstFlag, [In, Out] ref short secondFlag);
    }

    [ComImport, Guid("3F57C886-3A25-4FCB-B279-F104A490E68B"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __GeocodingDirectoryService
    {
        /// <summary>
        /// handled is the only by-reference parameter, so it is the one value a handler can pass
        /// back to the caller.
        /// </summary>
        void ErrOccured([In] int errorNumber, [In, MarshalAs(UnmanagedType.BStr)] string source, [In, MarshalAs(UnmanagedType.BStr)] string description, [In, Out] ref bool handled);
    }

    [ComImport, Guid("74389328-A25F-11D1-B8AA-00609738317A"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __AutoPanService
    {
        /// <summary>
        /// view is a VARIANT passed by reference, while x and y are input-only integers.
        /// </summary>
        void Panned([In, Out, MarshalAs(UnmanagedType.Struct)] ref object view, [In] int x, [In] int y);
    }

    /// <summary>
    /// Marked ComVisible(false) like the _Event interfaces below, so these types serve managed
    /// subscribers only and are not exported to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void __PreferenceSet_ChangeEventHandler(ref string preferenceName, ref object preferenceValue, ref short firstFlag, ref short secondFlag);

    [ComVisible(false)]
    public delegate void __GeocodingDirectoryService_ErrOccuredEventHandler(int errorNumber, string source, string description, ref bool handled);

    [ComVisible(false)]
    public delegate void __AutoPanService_PannedEventHandler(ref object view, int x, int y);

    [ComVisible(false), ComEventInterface(typeof(__PreferenceSet), typeof(__PreferenceSet_EventProvider))]
    public interface __PreferenceSet_Event { }

    [ComVisible(false), ComEventInterface(typeof(__GeocodingDirectoryService), typeof(__GeocodingDirectoryService_EventProvider))]
    public interface __GeocodingDirectoryService_Event { }

    [ComVisible(false), ComEventInterface(typeof(__AutoPanService), typeof(__AutoPanService_EventProvider))]
    public interface __AutoPanService_Event { }
}
