/*
 * Bridges native connection-point notifications to managed delegates for two event interfaces. The
 * event provider wraps an object exposing IConnectionPointContainer and looks up one connection
 * point lazily on the first subscription. For every handler added, it creates a separate sink
 * helper, advises it on that point and keeps it, with its cookie, in a list. Native callbacks land
 * on the sink's interface methods, which forward only to the single delegate field the provider
 * filled and do nothing for the rest. Removing a handler unadvises its sink by cookie, and
 * removing the last one releases the connection point so the next add starts again from lookup.
 */
namespace PClient
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// ClassInterface None stops the runtime from generating a class interface, so COM callers
    /// reach this object only through the event interface it implements. FHidden marks the type
    /// hidden in exported type information.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class DGMConnectionsEvents_SinkHelper : DGMConnectionsEvents
    {
        /// <summary>
        /// One delegate field per event method. The provider's add accessors set exactly one of
        /// them on each helper they create and leave the other eleven null.
        /// </summary>
        public DGMConnectionsEvents_BeforeAddEventHandler m_BeforeAddDelegate;
        public DGMConnectionsEvents_AfterAddEventHandler m_AfterAddDelegate;
        public DGMConnectionsEvents_BeforeDeleteEventHandler m_BeforeDeleteDelegate;
        public DGMConnectionsEvents_AfterDeleteEventHandler m_AfterDeleteDelegate;
        public DGMConnectionsEvents_BeforeConnectEventHandler m_BeforeConnectDelegate;
        public DGMConnectionsEvents_AfterConnectEventHandler m_AfterConnectDelegate;
        public DGMConnectionsEvents_BeforeDisconnectEventHandler m_BeforeDisconnectDelegate;
        public DGMConnectionsEvents_AfterDisconnectEventHandler m_AfterDisconnectDelegate;
        public DGMConnectionsEvents_BeforeAppendEventHandler m_BeforeAppendDelegate;
        public DGMConnectionsEvents_AfterAppendEventHandler m_AfterAppendDelegate;
        public DGMConnectionsEvents_BeforeRemoveEventHandler m_BeforeRemoveDelegate;
        public DGMConnectionsEvents_AfterRemoveEventHandler m_AfterRemoveDelegate;
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this helper. The provider passes it back
        /// to Unadvise on removal, so it must stay unchanged while the helper is advised.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The cancel flag flows back to the native caller through the out parameter.
        /// </summary>
        public void BeforeAdd(string name, out bool cancel)
        {
            // Assigned before the null check because an out parameter must be set on every path.
            // With no handler attached, the native side is told not to cancel.
            cancel = false;
            if (this.m_BeforeAddDelegate != null)
            {
                // The handler must assign cancel itself, and its value replaces the false default.
                this.m_BeforeAddDelegate(name, out cancel);
            }
        }

        /// <summary>
        /// Passes the item and result flag straight through. On a helper made for another event
        /// this field is null and the call does nothing.
        /// </summary>
        public void AfterAdd(object item, bool result)
        {
            if (this.m_AfterAddDelegate != null)
            {
                this.m_AfterAddDelegate(item, result);
            }
        }

        /// <summary>
        /// Same default-then-delegate pattern as BeforeAdd, except the target arrives as an item
        /// object instead of a name.
        /// </summary>
        public void BeforeDelete(object item, out bool cancel)
        {
            cancel = false;
            if (this.m_BeforeDeleteDelegate != null)
            {
                this.m_BeforeDeleteDelegate(item, out cancel);
            }
        }

        /// <summary>
        /// Delete counterpart of AfterAdd; any return value of the handler is ignored.
        /// </summary>
        public void AfterDelete(object item, bool result)
        {
            if (this.m_AfterDeleteDelegate != null)
            {
                this.m_AfterDeleteDelegate(item, result);
            }
        }

        /// <summary>
        /// Connect notifications follow the same before-and-after pairing as add and delete.
        /// </summary>
        public void BeforeConnect(object item, out bool cancel)
        {
            cancel = false;
            if (this.m_BeforeConnectDelegate != null)
            {
                this.m_BeforeConnectDelegate(item, out cancel);
            }
        }

        /// <summary>
        /// Invoked only on the helper whose AfterConnect field was set.
        /// </summary>
        public void AfterConnect(object item, bool result)
        {
            if (this.m_AfterConnectDelegate != null)
            {
                this.m_AfterConnectDelegate(item, result);
            }
        }

        /// <summary>
        /// Cancel starts false here too, so a helper subscribed to another event never blocks a
        /// disconnect.
        /// </summary>
        public void BeforeDisconnect(object item, out bool cancel)
        {
            cancel = false;
            if (this.m_BeforeDisconnectDelegate != null)
            {
                this.m_BeforeDisconnectDelegate(item, out cancel);
            }
        }

        /// <summary>
        /// Forwards without inspecting the result flag.
        /// </summary>
        public void AfterDisconnect(object item, bool result)
        {
            if (this.m_AfterDisconnectDelegate != null)
            {
                this.m_AfterDisconnectDelegate(item, result);
            }
        }

        /// <summary>
        /// Append pair: the before method defaults to not cancelling, and the after method just
        /// relays.
        /// </summary>
        public void BeforeAppend(object item, out bool cancel)
        {
            cancel = false;
            if (this.m_BeforeAppendDelegate != null)
            {
                this.m_BeforeAppendDelegate(item, out cancel);
            }
        }

        public void AfterAppend(object item, bool result)
        {
            if (this.m_AfterAppendDelegate != null)
            {
                this.m_AfterAppendDelegate(item, result);
            }
        }

        /// <summary>
        /// Last of the six cancellable notifications, with the same out-parameter rule as
        /// BeforeAdd.
        /// </summary>
        public void BeforeRemove(object item, out bool cancel)
        {
            cancel = false;
            if (this.m_BeforeRemoveDelegate != null)
            {
                this.m_BeforeRemoveDelegate(item, out cancel);
            }
        }

        /// <summary>
        /// Relays item and result for removals.
        /// </summary>
        public void AfterRemove(object item, bool result)
        {
            if (this.m_AfterRemoveDelegate != null)
            {
                this.m_AfterRemoveDelegate(item, result);
            }
        }

        /// <summary>
        /// Internal, so only this assembly can create helpers. The explicit assignments restate the
        /// fields' default values, giving a zero cookie and no handlers until the provider fills
        /// them.
        /// </summary>
        internal DGMConnectionsEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_BeforeAddDelegate = null;
            this.m_AfterAddDelegate = null;
            this.m_BeforeDeleteDelegate = null;
            this.m_AfterDeleteDelegate = null;
            this.m_BeforeConnectDelegate = null;
            this.m_AfterConnectDelegate = null;
            this.m_BeforeDisconnectDelegate = null;
            this.m_AfterDisconnectDelegate = null;
            this.m_BeforeAppendDelegate = null;
            this.m_AfterAppendDelegate = null;
            this.m_BeforeRemoveDelegate = null;
            this.m_AfterRemoveDelegate = null;
        }
    }

    internal sealed partial class DGMConnectionsEvents_EventProvider : DGMConnectionsEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and queried in Init each time the connection point has to be
        /// looked up.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per active subscription across all twelve events. It is null
        /// before the first add and after the last remove, which is why remove accessors test it
        /// before scanning.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add and again after the last removal; every add accessor checks it
        /// to decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only from add accessors, and only while no connection point is held, so a fresh
        /// list replaces the null one rather than any live sinks.
        /// </summary>
        private void Init()
        {
            IConnectionPoint point = null;
            // These 16 bytes are passed unchanged to the Guid constructor as the identity of the
            // outgoing interface to look up.
            Guid gUID = new Guid(new byte[] { 170, 0x39, 0xa8, 0xf2, 0xcf, 0xfc, 0xf4, 0x43, 0x91, 0xb9, 0x21, 0xbd, 0x4d, 0x23, 0xe3, 0x3a });
            // The GUID goes by reference and the matching connection point comes back through the
            // out parameter.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref gUID, out point);
            this.m_ConnectionPoint = point;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each subscription advises its own sink, so two handlers mean two native connections,
        /// each called for every notification. Each sink forwards only the one event it was made
        /// for.
        /// </summary>
        public event DGMConnectionsEvents_BeforeAddEventHandler BeforeAdd
        {
            add
            {
                // Locks on the provider instance, so every add and remove accessor of all twelve
                // events runs one at a time against the shared list and connection point.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Lazy setup: the lookup happens when the first handler arrives, or again
                    // after the last one was removed.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper sink = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    // The sink is advised before its delegate is stored, so a notification
                    // arriving in between finds a null field and does nothing. If Advise throws,
                    // the sink never enters the list and the finally block still releases the
                    // lock.
                    this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                    sink.m_dwCookie = pdwCookie;
                    sink.m_BeforeAddDelegate = value;
                    // The sink is listed only after Advise succeeds, so every entry has a valid
                    // cookie to unadvise later.
                    this.m_aEventSinkHelpers.Add(sink);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Returns without touching the connection point when nothing is subscribed,
                    // including after the final handler has already been removed.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // The count is read once, and the loop breaks right after the first match,
                        // so RemoveAt never lets the index run past the shortened list.
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            // Helpers created for other events hold null in this field and are
                            // skipped.
                            if (helper.m_BeforeAddDelegate != null)
                            {
                                // Delegate equality compares target, method and invocation list,
                                // so the same method on the same instance matches. Only the first
                                // matching sink is removed; a handler subscribed twice stays
                                // advised once.
                                bool flag = helper.m_BeforeAddDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    // Unadvise uses the cookie saved at subscription time; the
                                    // helper has already left the list, so it is gone even if this
                                    // call throws.
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    // The count still holds the size before RemoveAt. With 3 sinks
                                    // it is 3, two remain and the connection point is kept. With 1
                                    // sink it is 1, the list is now empty and the teardown below
                                    // runs.
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    // Releases the runtime wrapper for the connection point.
                                    // Nulling both fields next makes the following add run Init
                                    // and later removes return early.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribed the same way as BeforeAdd, but the sink calls this handler with the added
        /// item and a result flag.
        /// </summary>
        public event DGMConnectionsEvents_AfterAddEventHandler AfterAdd
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_AfterAddDelegate = value;
                    // Sinks from all events share one list, so BeforeAdd and AfterAdd
                    // subscriptions count toward the same total.
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // Mixed example: one BeforeAdd sink and one AfterAdd sink give a count of
                        // 2, so removing the AfterAdd handler breaks early and the BeforeAdd sink
                        // keeps the connection point alive.
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_AfterAddDelegate != null)
                            {
                                bool flag = helper.m_AfterAddDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    // Runs only when the removed sink was the last one of any
                                    // event type, not merely the last AfterAdd handler.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// BeforeDelete handlers receive the item and set the cancel flag returned to the native
        /// side.
        /// </summary>
        public event DGMConnectionsEvents_BeforeDeleteEventHandler BeforeDelete
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    // Only this field is set, so the new sink ignores every other notification
                    // even though it is advised on the shared connection point.
                    helper.m_BeforeDeleteDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // A handler that was never added to BeforeDelete finds no match, and the
                        // loop ends with the list and connection point unchanged.
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_BeforeDeleteDelegate != null)
                            {
                                bool flag = helper.m_BeforeDeleteDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// AfterDelete handlers are stored and removed exactly as for AfterAdd, on their own
        /// delegate field.
        /// </summary>
        public event DGMConnectionsEvents_AfterDeleteEventHandler AfterDelete
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    // Each call yields a separate cookie, so two AfterDelete subscriptions are two
                    // independent native connections.
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_AfterDeleteDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_AfterDeleteDelegate != null)
                            {
                                bool flag = helper.m_AfterDeleteDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    // Example: with 4 sinks, removing one AfterDelete handler
                                    // leaves 3 in the list and skips the release.
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// BeforeConnect follows the cancellable pattern: the sink defaults cancel to false and
        /// lets this handler overwrite it.
        /// </summary>
        public event DGMConnectionsEvents_BeforeConnectEventHandler BeforeConnect
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Also reached after a full teardown, when the next subscription of any event
                    // rebuilds the connection point and list.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_BeforeConnectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_BeforeConnectDelegate != null)
                            {
                                // Matching a handler under this field only; the same delegate
                                // subscribed to another event lives in a different field and is
                                // not removed here.
                                bool flag = helper.m_BeforeConnectDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// AfterConnect subscriptions are handled exactly like AfterAdd, on their own field.
        /// </summary>
        public event DGMConnectionsEvents_AfterConnectEventHandler AfterConnect
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    // The handler is stored after the cookie, matching the order used by every
                    // other add accessor.
                    helper.m_AfterConnectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_AfterConnectDelegate != null)
                            {
                                bool flag = helper.m_AfterConnectDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    // Example: with one AfterConnect sink and no others, the count
                                    // is 1, so after this Unadvise the connection point is
                                    // released and both fields become null.
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// BeforeDisconnect gives its handler the cancel flag, defaulting to false as in the sink.
        /// </summary>
        public event DGMConnectionsEvents_BeforeDisconnectEventHandler BeforeDisconnect
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    // Assigning the delegate is what ties this sink to BeforeDisconnect
                    // notifications.
                    helper.m_BeforeDisconnectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_BeforeDisconnectDelegate != null)
                            {
                                // Requires a delegate equal to the subscribed one; a new delegate
                                // wrapping a different instance method does not match and is not
                                // removed.
                                bool flag = helper.m_BeforeDisconnectDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// AfterDisconnect handlers get the item and result flag, relayed by the sink without
        /// change.
        /// </summary>
        public event DGMConnectionsEvents_AfterDisconnectEventHandler AfterDisconnect
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_AfterDisconnectDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Guards against a remove on a provider whose list was never created or was
                    // cleared by an earlier teardown.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_AfterDisconnectDelegate != null)
                            {
                                bool flag = helper.m_AfterDisconnectDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// BeforeAppend completes the cancellable add, delete, connect, disconnect and append
        /// families, each with its own field.
        /// </summary>
        public event DGMConnectionsEvents_BeforeAppendEventHandler BeforeAppend
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_BeforeAppendDelegate = value;
                    // Added only after Advise returns, so a failed advise leaves the count
                    // unchanged.
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_BeforeAppendDelegate != null)
                            {
                                bool flag = helper.m_BeforeAppendDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// AfterAppend uses the same lock, lazy lookup and per-handler sink as every other event.
        /// </summary>
        public event DGMConnectionsEvents_AfterAppendEventHandler AfterAppend
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_AfterAppendDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            // Skips helpers whose AfterAppend field is null, including sinks made
                            // for BeforeAppend.
                            if (helper.m_AfterAppendDelegate != null)
                            {
                                bool flag = helper.m_AfterAppendDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// BeforeRemove, like the other before events, lets the handler cancel by writing true into
        /// the out flag.
        /// </summary>
        public event DGMConnectionsEvents_BeforeRemoveEventHandler BeforeRemove
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_BeforeRemoveDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_BeforeRemoveDelegate != null)
                            {
                                bool flag = helper.m_BeforeRemoveDelegate.Equals(value);
                                if (flag)
                                {
                                    // List removal comes before Unadvise, the same order as the
                                    // other remove accessors.
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The last of the twelve events, stored in m_AfterRemoveDelegate.
        /// </summary>
        public event DGMConnectionsEvents_AfterRemoveEventHandler AfterRemove
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    DGMConnectionsEvents_SinkHelper helper = new DGMConnectionsEvents_SinkHelper();
                    int pdwCookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                    helper.m_dwCookie = pdwCookie;
                    helper.m_AfterRemoveDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            DGMConnectionsEvents_SinkHelper helper = (DGMConnectionsEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if (helper.m_AfterRemoveDelegate != null)
                            {
                                bool flag = helper.m_AfterRemoveDelegate.Equals(value);
                                if (flag)
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count > 1)
                                    {
                                        break;
                                    }
                                    // Teardown for the final subscription; afterwards the provider
                                    // holds no sinks until another add runs Init.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException when the object does not expose
        /// IConnectionPointContainer. No connection is made here; that waits for the first add.
        /// </summary>
        public DGMConnectionsEvents_EventProvider(object connectionPointContainerObject)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) connectionPointContainerObject;
        }

        /// <summary>
        /// Invokes Finalize through reflection, which dispatches to the most-derived override on
        /// this instance, then tells the garbage collector not to finalize the object again.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the selected-objects events, with three handler fields and a cookie. None of its
    /// methods return anything to the native caller, so its handlers cannot cancel an operation.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _DDocSelectedObjectsEvents_SinkHelper : _DDocSelectedObjectsEvents
    {
        /// <summary>
        /// Only a non-null field reacts; with all three set, the helper forwards every selection
        /// notification.
        /// </summary>
        public _DDocSelectedObjectsEvents_AddObjectEventHandler m_AddObjectDelegate;
        public _DDocSelectedObjectsEvents_RemoveObjectEventHandler m_RemoveObjectDelegate;
        public _DDocSelectedObjectsEvents_ClearObjectsEventHandler m_ClearObjectsDelegate;
        /// <summary>
        /// Holds the Advise cookie for this helper, following the same convention as the
        /// connections sink.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Forwards the added object unchanged; with no delegate set, the call is ignored.
        /// </summary>
        public void AddObject(object item)
        {
            if (this.m_AddObjectDelegate != null)
            {
                this.m_AddObjectDelegate(item);
            }
        }

        /// <summary>
        /// Same pass-through as AddObject, for removals.
        /// </summary>
        public void RemoveObject(object item)
        {
            if (this.m_RemoveObjectDelegate != null)
            {
                this.m_RemoveObjectDelegate(item);
            }
        }

        /// <summary>
        /// Calls the handler with no arguments, matching the parameterless event method.
        /// </summary>
        public void ClearObjects()
        {
            if (this.m_ClearObjectsDelegate != null)
            {
                this.m_ClearObjectsDelegate();
            }
        }

        /// <summary>
        /// Internal, so only this assembly can create the helper. It starts with a zero cookie and
        /// no handlers until its fields are assigned.
        /// </summary>
        internal _DDocSelectedObjectsEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_AddObjectDelegate = null;
            this.m_RemoveObjectDelegate = null;
            this.m_ClearObjectsDelegate = null;
        }
    }
}
