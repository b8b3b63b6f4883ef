/*
 * Declares the .NET side of COM connection points. Each ComEventInterface pairs a source interface
 * with a provider type that hooks .NET handlers to it, and ComVisible(false) keeps these helper
 * interfaces out of COM. ExtendedPropertySetEvents is a dispatch-only source whose Change passes a
 * group name, a VARIANT value and a short mode.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComVisible(false), ComEventInterface(typeof(DGMConnectionsEvents), typeof(DGMConnectionsEvents_EventProvider))]
    public interface DGMConnectionsEvents_Event { }

    [ComVisible(false), ComEventInterface(typeof(DGMConnectionEvents), typeof(DGMConnectionEvents_EventProvider))]
    public interface DGMConnectionEvents_Event { }

    [ComVisible(false), ComEventInterface(typeof(DGMClipboardEvents), typeof(DGMClipboardEvents_EventProvider))]
    public interface DGMClipboardEvents_Event { }

    [ComVisible(false), ComEventInterface(typeof(ExtendedPropertySetEvents), typeof(ExtendedPropertySetEvents_EventProvider))]
    public interface ExtendedPropertySetEvents_Event { }

    [ComVisible(false), ComEventInterface(typeof(_DDocSelectedObjectsEvents), typeof(_DDocSelectedObjectsEvents_EventProvider))]
    public interface _DDocSelectedObjectsEvents_Event { }

    [ComImport, Guid("3A15CDA0-440A-11D1-9811-0060972D9DB7"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
    public interface ExtendedPropertySetEvents
    {
        /// <summary>
        /// PreserveSig keeps Change exactly as declared, so no HRESULT is translated into an
        /// exception on this call.
        /// </summary>
        [PreserveSig]
        void Change([In, MarshalAs(UnmanagedType.BStr)] string GroupName, [In, MarshalAs(UnmanagedType.Struct)] object vVariant, [In] short Mode);
    }

    /// <summary>
    /// The parameters match Change one for one, including the BStr and VARIANT marshalling.
    /// </summary>
    [ComVisible(false)]
    public delegate void ExtendedPropertySetEvents_ChangeEventHandler([In, MarshalAs(UnmanagedType.BStr)] string GroupName, [In, MarshalAs(UnmanagedType.Struct)] object vVariant, [In] short Mode);
}
