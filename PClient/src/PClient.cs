/*
 * Declares COM interop types: creatable class wrappers whose extern members the runtime forwards
 * to COM objects, a class holding integer constants, and event providers with sink helpers that
 * turn COM connection-point callbacks into .NET events. An event provider wraps an object that
 * must implement IConnectionPointContainer; the first handler added calls Init, which looks up one
 * connection point by a fixed interface ID and starts an empty sink list. Each added handler gets
 * its own sink helper, which is advised on that connection point, keeps the returned cookie and
 * forwards callbacks to its one delegate. Removing a handler unadvises the first sink holding an
 * equal delegate, and removing the last sink releases the connection point so the next add starts
 * over. Every add and remove locks the provider instance, so the sink list and the connection
 * point change together.
 */
#pragma warning disable 1591

namespace PClient
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Runtime.CompilerServices;
    using System.Threading;
    
    /// <summary>
    /// ComImport with a Guid means that creating this class with new goes through COM activation of
    /// that class ID, not a managed constructor; FHidden marks the type as hidden in the type
    /// library and FCanCreate marks it as creatable there.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate)]
    [Guid(@"e921ba1e-2e62-11d0-826f-080036fe2802")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class BrowseFolderDialogClass : BrowseFolderDialog, _DGMBrowseFolderDialog
    {
        /// <summary>
        /// InternalCall with no body: the runtime routes the call to the COM object's
        /// implementation, and the DispId identifies the member on the dispatch interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60010004)]
        public virtual extern void Show();
    }

    /// <summary>
    /// ComSourceInterfaces names the outgoing event interface as a string terminated by null
    /// characters; handlers for these events are wired through connection points like those the
    /// DGMConnectionEvents_EventProvider below manages.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid(@"437fa320-dacb-11cf-a1a2-08003601d502")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("PClient.DGMConnectionEvents\0\0")]
    [ComImport]
    public class ConnectionClass : Connection, DGMConnection, DGMConnectionEvents_Event
    {
        /// <summary>
        /// Property accessors are extern with no body, so every get and set is a call into the COM
        /// object rather than a read of a managed field.
        /// </summary>
        public virtual extern string Location { get; set; }
        public virtual extern string Type { get; set; }
        public virtual extern string Name { get; set; }
        public virtual extern int Mode { get; set; }
        public virtual extern string Description { get; set; }
        /// <summary>
        /// Status has only a getter, so callers cannot set it through this wrapper.
        /// </summary>
        public virtual extern int Status { get; }
        /// <summary>
        /// Returns the COM object's database interface; like Status it is read-only here.
        /// </summary>
        public virtual extern GDatabase Database { get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60010019)]
        public virtual extern void Connect();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6001001a)]
        public virtual extern void Disconnect();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6001001b)]
        public virtual extern void BroadcastDatabaseChanges([In][Optional][MarshalAs(UnmanagedType.Struct)] object bLocalOnly);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6001001c)]
        public virtual extern void CreateOriginatingPipe([MarshalAs(UnmanagedType.Interface)] out OriginatingPipe OriginatingPipe);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6001001d)]
        public virtual extern void PostLoadInit();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6001001e)]
        public virtual extern void ReloadDatabase();
        /// <summary>
        /// The return value is marshalled as a COM interface reference to a read-only collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60010027)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GMCollectionReadOnly GetOriginatingPipes();
    }

    /// <summary>
    /// Creatable class for a clipboard service; its events come from DGMClipboardEvents, which
    /// DGMClipboardEvents_EventProvider below connects to .NET handlers.
    /// </summary>
    [Guid(@"CBB3F470-BFA8-11cf-BB92-080036B51902")]
    [ComSourceInterfaces("PClient.DGMClipboardEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ClipboardServiceClass : ClipboardService, UDTService, DGMClipboardEvents_Event
    {
        /// <summary>
        /// Copy, Cut and Paste each take one view object marshalled as IDispatch, so the argument
        /// must be exposable to COM through IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Copy([MarshalAs(UnmanagedType.IDispatch)][In] object pDataView);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void Cut([MarshalAs(UnmanagedType.IDispatch)][In] object pDataView);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void Paste([MarshalAs(UnmanagedType.IDispatch)][In] object pDataView);
        /// <summary>
        /// SnapShot takes a view rather than a data view, again passed as IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void SnapShot([MarshalAs(UnmanagedType.IDispatch)][In] object pView);
        /// <summary>
        /// Passes a map view as IDispatch and the scale factor by value as a double.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern void RenderBitmap([MarshalAs(UnmanagedType.IDispatch)][In] object pMapView, [In] double ScaleFactor);
    }

    /// <summary>
    /// Abstract only so the class is never instantiated; it exists to hold constants, and const
    /// values are compiled into each caller.
    /// </summary>
    public abstract class ConnectionConstants
    {
        /// <summary>
        /// The two mode values are 1 and 0, and the two status values likewise; the names pair 1
        /// with read-write and open, and 0 with read-only and closed.
        /// </summary>
        public const int gmcModeReadWrite = 1;
        public const int gmcModeReadOnly = 0;
        public const int gmcStatusOpen = 1;
        public const int gmcStatusClosed = 0;

    }

    internal sealed partial class DGMClipboardEvents_EventProvider : DGMClipboardEvents_Event, IDisposable
    {
        /// <summary>
        /// Set by the constructor and used only by Init, to look up the connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink helper per added handler; null until Init runs and null again after the last
        /// handler is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no handler is attached; add checks this to decide whether Init must run
        /// first.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point for the event interface, whose ID is built from the 16
        /// bytes below, and starts a fresh empty sink list; add calls it only while
        /// m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid riid;
            // The Guid(byte[]) constructor requires exactly 16 bytes and throws for any other
            // length.
            byte[] buffer1 = new byte[0x10];
            buffer1[0] = 0x17;
            buffer1[1] = 0x60;
            buffer1[2] = 0x5b;
            buffer1[3] = 0x91;
            buffer1[4] = 20;
            buffer1[5] = 0xc7;
            buffer1[6] = 0x63;
            buffer1[7] = 0x48;
            buffer1[8] = 160;
            buffer1[9] = 0xf2;
            buffer1[10] = 0xbb;
            buffer1[11] = 0x29;
            buffer1[12] = 0x22;
            buffer1[13] = 0x66;
            buffer1[14] = 0x27;
            buffer1[15] = 0x42;
            riid = new Guid(buffer1);
            // This FindConnectionPoint signature returns no HRESULT, so a container that does not
            // offer this interface throws here; both fields then stay null and the finally block
            // in add still releases the lock.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint) ppCP;
            // Replacing the list here is what lets add work again after remove has set it to null.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each add registers a separate COM sink, so adding the same delegate twice creates two
        /// subscriptions and the delegate runs twice per event.
        /// </summary>
        public event DGMClipboardEvents_RecordProcessedEventHandler RecordProcessed
        {
            add
            {
                // The lock is the provider instance itself and is shared by add and remove, so the
                // list and connection point never change mid-update.
                Monitor.Enter(this);
                try
                {
                    // Lazy setup: no COM call is made until the first handler arrives, and again
                    // after a teardown.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    // A new sink per handler means each subscription has its own cookie and can be
                    // undone on its own.
                    DGMClipboardEvents_SinkHelper helper1 = new DGMClipboardEvents_SinkHelper();
                    int num1 = 0;
                    // Advise hands the sink to the COM source and returns the cookie that Unadvise
                    // later needs; if Advise throws, the helper is never added to the list.
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    // The delegate is set after Advise, so an event arriving in between finds a
                    // null delegate and the sink does nothing.
                    helper1.m_RecordProcessedDelegate = value;
                    // The list is the only record of the cookie, so remove can unadvise only sinks
                    // that reach this line.
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Removes at most one subscription: the first sink whose delegate equals value; with
            // no match, nothing changes.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    // Null before any add and after teardown, in which case remove does nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // The count is taken before RemoveAt, so it still includes the sink being
                        // removed when it is checked below.
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                DGMClipboardEvents_SinkHelper helper1 = (DGMClipboardEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                // Delegate equality compares the target and method, so a new
                                // delegate made from the same method on the same object matches.
                                if ((helper1.m_RecordProcessedDelegate != null) && helper1.m_RecordProcessedDelegate.Equals(value))
                                {
                                    // The helper leaves the list before Unadvise; if Unadvise
                                    // throws, the helper stays out of the list.
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    // The cookie stored at add time tells the connection point
                                    // which sink to drop.
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    // Example: with two sinks, num1 is 2 and the connection point
                                    // is kept; removing the other later sees num1 as 1 and tears
                                    // down.
                                    if (num1 > 1)
                                    {
                                        break;
                                    }
                                    // Releases the runtime wrapper's hold on the connection point;
                                    // the nulls below make the next add call Init again.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The argument is cast at once, so an object that is not an IConnectionPointContainer
        /// throws InvalidCastException here; no COM call happens until the first add.
        /// </summary>
        public DGMClipboardEvents_EventProvider(object ConnectionPoint)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) ConnectionPoint;
        }

        /// <summary>
        /// Runs finalization logic directly and then stops the garbage collector from finalizing
        /// this instance again.
        /// </summary>
        public void Dispose()
        {
            // MethodInfo.Invoke dispatches virtually, so this runs whatever Finalize override the
            // instance has, not only Object.Finalize.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            // Prevents a second run of Finalize when the object is later collected.
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// The COM source calls this object through DGMClipboardEvents; each instance forwards to one
    /// delegate and remembers its own cookie.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class DGMClipboardEvents_SinkHelper : DGMClipboardEvents
    {
        /// <summary>
        /// Set by the provider's add after Advise succeeds; remove matches on this field.
        /// </summary>
        public DGMClipboardEvents_RecordProcessedEventHandler m_RecordProcessedDelegate;
        /// <summary>
        /// The cookie from Advise; zero until add stores the real value.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// pbCancel is first set to false, so with no delegate the source receives false; otherwise
        /// the delegate's out value is passed back unchanged.
        /// </summary>
        public void RecordProcessed(int RecordNumber, string pGuid, out bool pbCancel)
        {
            pbCancel = false;
            if (this.m_RecordProcessedDelegate != null)
            {
                this.m_RecordProcessedDelegate(RecordNumber, pGuid, out pbCancel);
            }
        }

        /// <summary>
        /// Internal, so only this assembly creates sinks, as the providers do inside add.
        /// </summary>
        internal DGMClipboardEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_RecordProcessedDelegate = null;
        }
    }

    internal sealed partial class DGMConnectionEvents_EventProvider : DGMConnectionEvents_Event, IDisposable
    {
        /// <summary>
        /// Same role as in the clipboard provider: used only by Init to find the connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One list shared by all four events, so its count spans BeforeConnect, AfterConnect,
        /// BeforeDisconnect and AfterDisconnect handlers together.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// One connection point serves all four events; each sink receives every callback and
        /// ignores those it has no delegate for.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Same lookup as the clipboard provider but with a different 16-byte interface ID; it runs
        /// only while no connection point is held.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid riid;
            // The array must stay exactly 16 bytes for Guid(byte[]) to accept it.
            byte[] buffer1 = new byte[0x10];
            buffer1[0] = 0xdb;
            buffer1[1] = 0x26;
            buffer1[2] = 0x56;
            buffer1[3] = 1;
            buffer1[4] = 0x8d;
            buffer1[5] = 60;
            buffer1[6] = 0x98;
            buffer1[7] = 0x49;
            buffer1[8] = 0xa3;
            buffer1[9] = 0xba;
            buffer1[10] = 0xbf;
            buffer1[11] = 0xcb;
            buffer1[12] = 0x6d;
            buffer1[13] = 9;
            buffer1[14] = 50;
            buffer1[15] = 0x18;
            riid = new Guid(buffer1);
            // Throws if the container lacks this interface; both fields then stay null and add
            // fails.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint) ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// A BeforeConnect handler gets a sink whose other three delegates stay null.
        /// </summary>
        public event DGMConnectionEvents_BeforeConnectEventHandler BeforeConnect
        {
            add
            {
                // All four events lock the same provider instance, so adds and removes across
                // events are serialized.
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    // Each handler of any event gets its own sink, so a sink advised for one event
                    // still receives the calls for the other three.
                    DGMConnectionEvents_SinkHelper helper1 = new DGMConnectionEvents_SinkHelper();
                    int num1 = 0;
                    // The cookie from Advise is the only handle that later undoes this
                    // subscription.
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    // Only this field is set; the sink's other handlers do nothing, and its
                    // BeforeDisconnect answers false.
                    helper1.m_BeforeConnectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Looks only at BeforeConnect delegates, so sinks registered for the other events are
            // never removed here.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // Counts sinks of every event; teardown below happens only when this was
                        // the last sink of any kind.
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                DGMConnectionEvents_SinkHelper helper1 = (DGMConnectionEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                // Sinks added for other events have null here and are skipped.
                                if ((helper1.m_BeforeConnectDelegate != null) && helper1.m_BeforeConnectDelegate.Equals(value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    // Example: BeforeConnect and AfterDisconnect handlers make
                                    // num1 2, so removing BeforeConnect keeps the connection
                                    // point; removing AfterDisconnect later sees 1 and tears down.
                                    if (num1 > 1)
                                    {
                                        break;
                                    }
                                    // After release, both fields are null and the next add of any
                                    // of the four events calls Init again.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same pattern as BeforeConnect, but the sink's AfterConnect field holds the handler.
        /// </summary>
        public event DGMConnectionEvents_AfterConnectEventHandler AfterConnect
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionEvents_SinkHelper helper1 = new DGMConnectionEvents_SinkHelper();
                    int num1 = 0;
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    // The sink's BeforeConnect and BeforeDisconnect answer false because their
                    // delegates stay null.
                    helper1.m_AfterConnectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Searches only AfterConnect delegates; the first equal one is unadvised and removed.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                DGMConnectionEvents_SinkHelper helper1 = (DGMConnectionEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                // A null AfterConnect field means the sink belongs to another
                                // event and is passed over.
                                if ((helper1.m_AfterConnectDelegate != null) && helper1.m_AfterConnectDelegate.Equals(value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    if (num1 > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same pattern again, with the handler stored in the BeforeDisconnect field.
        /// </summary>
        public event DGMConnectionEvents_BeforeDisconnectEventHandler BeforeDisconnect
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionEvents_SinkHelper helper1 = new DGMConnectionEvents_SinkHelper();
                    int num1 = 0;
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    // The delegate is assigned after Advise, so a BeforeDisconnect call in between
                    // gets false from this sink.
                    helper1.m_BeforeDisconnectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Matches only BeforeDisconnect delegates and removes at most one sink.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                DGMConnectionEvents_SinkHelper helper1 = (DGMConnectionEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                // Equals on the delegate compares target and method, not reference
                                // identity.
                                if ((helper1.m_BeforeDisconnectDelegate != null) && helper1.m_BeforeDisconnectDelegate.Equals(value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    if (num1 > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Last of the four connection events; it shares the list, lock and connection point with
        /// the other three.
        /// </summary>
        public event DGMConnectionEvents_AfterDisconnectEventHandler AfterDisconnect
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionEvents_SinkHelper helper1 = new DGMConnectionEvents_SinkHelper();
                    int num1 = 0;
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    // Only the AfterDisconnect field is set; the others stay null from the sink
                    // constructor.
                    helper1.m_AfterDisconnectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Like the other removes, teardown depends on the total sink count across all four
            // events.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                DGMConnectionEvents_SinkHelper helper1 = (DGMConnectionEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                // Sinks of other events have a null AfterDisconnect field and are
                                // skipped.
                                if ((helper1.m_AfterDisconnectDelegate != null) && helper1.m_AfterDisconnectDelegate.Equals(value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    if (num1 > 1)
                                    {
                                        // With more than one sink before removal, the connection
                                        // point stays for the remaining handlers.
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Casts at once and makes no COM call; Init waits for the first add.
        /// </summary>
        public DGMConnectionEvents_EventProvider(object ConnectionPoint)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) ConnectionPoint;
        }

        /// <summary>
        /// Runs the Finalize method through reflection, which dispatches to any override, then
        /// suppresses later finalization.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Receives all four connection callbacks from the COM source and forwards only those whose
    /// delegate is set.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class DGMConnectionEvents_SinkHelper : DGMConnectionEvents
    {
        /// <summary>
        /// Exactly one of the four delegate fields is set by the provider that creates the sink.
        /// </summary>
        public DGMConnectionEvents_BeforeConnectEventHandler m_BeforeConnectDelegate;
        public DGMConnectionEvents_AfterConnectEventHandler m_AfterConnectDelegate;
        public DGMConnectionEvents_BeforeDisconnectEventHandler m_BeforeDisconnectDelegate;
        public DGMConnectionEvents_AfterDisconnectEventHandler m_AfterDisconnectDelegate;
        /// <summary>
        /// Cookie from Advise, needed by Unadvise; zero until the provider stores it.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// pbPerform starts false, so a sink without a BeforeConnect delegate answers false; with a
        /// delegate, its out value is returned.
        /// </summary>
        public void BeforeConnect(out bool pbPerform)
        {
            pbPerform = false;
            if (this.m_BeforeConnectDelegate != null)
            {
                this.m_BeforeConnectDelegate(out pbPerform);
            }
        }

        /// <summary>
        /// Forwards the flag from the source unchanged; with no delegate the call does nothing.
        /// </summary>
        public void AfterConnect(bool pbPerformed)
        {
            if (this.m_AfterConnectDelegate != null)
            {
                this.m_AfterConnectDelegate(pbPerformed);
            }
        }

        /// <summary>
        /// Same default as BeforeConnect: false unless a delegate sets the out value.
        /// </summary>
        public void BeforeDisconnect(out bool pbPerform)
        {
            pbPerform = false;
            if (this.m_BeforeDisconnectDelegate != null)
            {
                this.m_BeforeDisconnectDelegate(out pbPerform);
            }
        }

        /// <summary>
        /// No return value, so a sink without a delegate has no effect on the source.
        /// </summary>
        public void AfterDisconnect(bool pbPerformed)
        {
            if (this.m_AfterDisconnectDelegate != null)
            {
                this.m_AfterDisconnectDelegate(pbPerformed);
            }
        }

        /// <summary>
        /// Internal, so only the provider in this assembly creates sinks; all delegates start null
        /// and the cookie starts at zero.
        /// </summary>
        internal DGMConnectionEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_BeforeConnectDelegate = null;
            this.m_AfterConnectDelegate = null;
            this.m_BeforeDisconnectDelegate = null;
            this.m_AfterDisconnectDelegate = null;
        }
    }

    internal sealed partial class ExtendedPropertySetEvents_EventProvider : ExtendedPropertySetEvents_Event, IDisposable
    {
        /// <summary>
        /// Cast from the constructor argument and used only to look up the connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sink helpers for Change handlers; null before the first add and after the last remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no Change handler is attached and the next add must call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Finds the connection point for the property-set event interface, whose ID is built from
        /// the bytes below, and resets the sink list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid riid;
            byte[] buffer1 = new byte[0x10];
            buffer1[0] = 160;
            buffer1[1] = 0xcd;
            buffer1[2] = 0x15;
            buffer1[3] = 0x3a;
            buffer1[4] = 10;
            buffer1[5] = 0x44;
            buffer1[6] = 0xd1;
            buffer1[7] = 0x11;
            buffer1[8] = 0x98;
            buffer1[9] = 0x11;
            buffer1[10] = 0;
            buffer1[11] = 0x60;
            buffer1[12] = 0x97;
            buffer1[13] = 0x2d;
            buffer1[14] = 0x9d;
            buffer1[15] = 0xb7;
            riid = new Guid(buffer1);
            // The call throws if the container does not offer this interface, leaving the provider
            // without a connection point.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint) ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// The only event here, so the sink list holds only Change sinks.
        /// </summary>
        public event ExtendedPropertySetEvents_ChangeEventHandler Change
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    // One sink per handler, so two adds of the same delegate mean two callbacks
                    // per change.
                    ExtendedPropertySetEvents_SinkHelper helper1 = new ExtendedPropertySetEvents_SinkHelper();
                    int num1 = 0;
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    helper1.m_ChangeDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Removes the first sink whose Change delegate equals value; removing the last one
            // releases the connection point.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                ExtendedPropertySetEvents_SinkHelper helper1 = (ExtendedPropertySetEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                // Delegate equality compares target and method, so an equivalent
                                // delegate created separately still matches.
                                if ((helper1.m_ChangeDelegate != null) && helper1.m_ChangeDelegate.Equals(value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    if (num1 > 1)
                                    {
                                        // More than one sink was present before removal, so the
                                        // rest keep their subscriptions on the same connection
                                        // point.
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// An object that is not an IConnectionPointContainer fails the cast here.
        /// </summary>
        public ExtendedPropertySetEvents_EventProvider(object ConnectionPoint)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) ConnectionPoint;
        }

        /// <summary>
        /// Invokes Finalize through reflection, so any override runs, then tells the garbage
        /// collector not to finalize again.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// The COM source calls Change on this sink, which passes the arguments to one delegate.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class ExtendedPropertySetEvents_SinkHelper : ExtendedPropertySetEvents
    {
        /// <summary>
        /// Assigned by the provider's add after Advise; compared by remove to find this sink.
        /// </summary>
        public ExtendedPropertySetEvents_ChangeEventHandler m_ChangeDelegate;
        /// <summary>
        /// Cookie returned by Advise, passed back to Unadvise on removal.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Forwards the group name, the VARIANT value and the mode unchanged; with no delegate the
        /// call is ignored.
        /// </summary>
        public void Change(string GroupName, object vVariant, short Mode)
        {
            if (this.m_ChangeDelegate != null)
            {
                this.m_ChangeDelegate(GroupName, vVariant, Mode);
            }
        }

        /// <summary>
        /// Internal constructor; the provider sets the delegate and cookie after creating the sink.
        /// </summary>
        internal ExtendedPropertySetEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangeDelegate = null;
        }
    }

    internal sealed partial class _DDocSelectedObjectsEvents_EventProvider : _DDocSelectedObjectsEvents_Event, IDisposable
    {
        /// <summary>
        /// Cast from the constructor argument; Init queries it for the selection event connection
        /// point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Shared by AddObject, RemoveObject and ClearObjects sinks; its count covers all three
        /// events.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// One connection point for all three events; null until the first add and after the last
        /// remove.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point by the 16-byte interface ID below and starts an empty sink
        /// list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid riid;
            byte[] buffer1 = new byte[0x10];
            buffer1[0] = 0xcc;
            buffer1[1] = 0x2a;
            buffer1[2] = 11;
            buffer1[3] = 0x5b;
            buffer1[4] = 0xb2;
            buffer1[5] = 0x34;
            buffer1[6] = 0x9f;
            buffer1[7] = 0x4b;
            buffer1[8] = 0xb1;
            buffer1[9] = 0xdd;
            buffer1[10] = 0xc0;
            buffer1[11] = 0xfc;
            buffer1[12] = 0x35;
            buffer1[13] = 0x67;
            buffer1[14] = 0xbd;
            buffer1[15] = 0x81;
            riid = new Guid(buffer1);
            // A container without this interface throws here, so the add that triggered Init fails
            // and nothing is registered.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint) ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Like the other providers, each add advises a new sink holding only this event's
        /// delegate.
        /// </summary>
        public event _DDocSelectedObjectsEvents_AddObjectEventHandler AddObject
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    // The sink receives all three selection callbacks but has only the AddObject
                    // delegate set.
                    _DDocSelectedObjectsEvents_SinkHelper helper1 = new _DDocSelectedObjectsEvents_SinkHelper();
                    int num1 = 0;
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    helper1.m_AddObjectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Looks only at AddObject delegates and removes the first equal one.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                _DDocSelectedObjectsEvents_SinkHelper helper1 = (_DDocSelectedObjectsEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                // Sinks created for RemoveObject or ClearObjects have null here
                                // and are skipped.
                                if ((helper1.m_AddObjectDelegate != null) && helper1.m_AddObjectDelegate.Equals(value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    if (num1 > 1)
                                    {
                                        break;
                                    }
                                    // Reached only when this was the sole sink of any of the three
                                    // events; the fields are then reset for a fresh Init.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove scheme, with the handler kept in the sink's RemoveObject field.
        /// </summary>
        public event _DDocSelectedObjectsEvents_RemoveObjectEventHandler RemoveObject
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    _DDocSelectedObjectsEvents_SinkHelper helper1 = new _DDocSelectedObjectsEvents_SinkHelper();
                    int num1 = 0;
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    // Assigned after Advise succeeds, so a failed Advise leaves no sink in the
                    // list.
                    helper1.m_RemoveObjectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Matches only RemoveObject delegates; at most one sink is removed per call.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                _DDocSelectedObjectsEvents_SinkHelper helper1 = (_DDocSelectedObjectsEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                // Null AddObject or ClearObjects sinks are passed over by this
                                // check.
                                if ((helper1.m_RemoveObjectDelegate != null) && helper1.m_RemoveObjectDelegate.Equals(value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    if (num1 > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Third selection event; it shares the lock, list and connection point with AddObject and
        /// RemoveObject.
        /// </summary>
        public event _DDocSelectedObjectsEvents_ClearObjectsEventHandler ClearObjects
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    _DDocSelectedObjectsEvents_SinkHelper helper1 = new _DDocSelectedObjectsEvents_SinkHelper();
                    int num1 = 0;
                    this.m_ConnectionPoint.Advise(helper1, out num1);
                    helper1.m_dwCookie = num1;
                    // Only ClearObjects is set, so this sink forwards only that callback.
                    helper1.m_ClearObjectsDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper1);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            // Removes at most one ClearObjects sink; teardown depends on the count across all
            // three events.
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int num1 = this.m_aEventSinkHelpers.Count;
                        int num2 = 0;
                        if (0 < num1)
                        {
                            do
                            {
                                _DDocSelectedObjectsEvents_SinkHelper helper1 = (_DDocSelectedObjectsEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                                if ((helper1.m_ClearObjectsDelegate != null) && helper1.m_ClearObjectsDelegate.Equals(value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(num2);
                                    this.m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                                    // Unadvise uses the cookie stored when this sink was added.
                                    if (num1 > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                num2++;
                            }
                            while (num2 < num1);
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The constructor only casts and stores the container; the connection point is found
        /// lazily on the first add.
        /// </summary>
        public _DDocSelectedObjectsEvents_EventProvider(object ConnectionPoint)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) ConnectionPoint;
        }

        /// <summary>
        /// Runs Finalize through reflection, so any override on this instance executes, then
        /// suppresses later finalization.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
