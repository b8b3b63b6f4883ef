/*
 * Connects .NET delegates to COM connection-point events raised by legend entry and legend
 * objects. The event provider wraps a COM object that exposes IConnectionPointContainer and finds
 * one connection point the first time a handler is added. Each add call creates a new sink helper,
 * registers it with Advise and keeps the returned cookie. Each helper has one delegate slot per
 * event and forwards a COM call only when that slot is set, so the source calls every registered
 * helper but only the one holding a matching handler acts. Remove calls Unadvise the first helper
 * with an equal delegate, and the last removal releases the connection point, so the next add
 * starts over. All add and remove work on one provider runs under a lock on that provider
 * instance.
 */
namespace PView
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Sink object passed to the COM source through Advise, which implements the event interface so
    /// the source can call it directly. ClassInterfaceType.None exposes only the implemented
    /// interface to COM, with no generated class interface, and FHidden marks the type hidden in
    /// type library browsers. The provider below sets exactly one delegate slot on each helper it
    /// creates, so each instance acts on one event kind and ignores the rest.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IGMLegendEntryEvents_SinkHelper : IGMLegendEntryEvents
    {
        
        /// <summary>
        /// The delegate slots are public fields so the provider can fill them after construction. A
        /// null slot makes the matching event method return without doing anything.
        /// </summary>
        public IGMLegendEntryEvents_BeforeAppendEventHandler m_BeforeAppendDelegate;
        
        public IGMLegendEntryEvents_BeforeRemoveEventHandler m_BeforeRemoveDelegate;
        
        public IGMLegendEntryEvents_BeforeMoveEventHandler m_BeforeMoveDelegate;
        
        public IGMLegendEntryEvents_BeforeChangeEventHandler m_BeforeChangeDelegate;
        
        public IGMLegendEntryEvents_AfterAppendEventHandler m_AfterAppendDelegate;
        
        public IGMLegendEntryEvents_AfterRemoveEventHandler m_AfterRemoveDelegate;
        
        public IGMLegendEntryEvents_AfterMoveEventHandler m_AfterMoveDelegate;
        
        public IGMLegendEntryEvents_AfterChangeEventHandler m_AfterChangeDelegate;
        
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this helper. The remove methods pass it
        /// to Unadvise, so it must not change while the helper is registered. It is zero until the
        /// provider stores the real value.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// cancel is passed by reference straight through. The handler sees the value the COM
        /// caller supplied, and the caller sees whatever the handler leaves in it. With no handler
        /// set, the caller's value comes back unchanged and is not reset.
        /// </summary>
        public void BeforeAppend(PView.LegendEntry pLegendEntry, PView.LegendEntries pTarget, int newIndex, ref bool cancel)
        {
            if ((m_BeforeAppendDelegate != null))
            {
                m_BeforeAppendDelegate(pLegendEntry, pTarget, newIndex, ref cancel);
            }
        }
        
        /// <summary>
        /// Uses the same pass-through of cancel as BeforeAppend, but only the entry itself is
        /// supplied, with no target collection or index.
        /// </summary>
        public void BeforeRemove(PView.LegendEntry pLegendEntry, ref bool cancel)
        {
            if ((m_BeforeRemoveDelegate != null))
            {
                m_BeforeRemoveDelegate(pLegendEntry, ref cancel);
            }
        }
        
        /// <summary>
        /// Gets the same arguments as BeforeAppend: the entry, the target collection and the new
        /// index, plus the ref cancel flag.
        /// </summary>
        public void BeforeMove(PView.LegendEntry pLegendEntry, PView.LegendEntries pTarget, int newIndex, ref bool cancel)
        {
            if ((m_BeforeMoveDelegate != null))
            {
                m_BeforeMoveDelegate(pLegendEntry, pTarget, newIndex, ref cancel);
            }
        }
        
        /// <summary>
        /// changed is forwarded as the raw short the source sends, and this code does not interpret
        /// it.
        /// </summary>
        public void BeforeChange(PView.LegendEntry pLegendEntry, short changed, ref bool cancel)
        {
            if ((m_BeforeChangeDelegate != null))
            {
                m_BeforeChangeDelegate(pLegendEntry, changed, ref cancel);
            }
        }
        
        /// <summary>
        /// The after events carry a success flag instead of a cancel parameter, so their handlers
        /// receive the outcome and have no value to pass back to the source.
        /// </summary>
        public void AfterAppend(PView.LegendEntry pLegendEntry, bool success)
        {
            if ((m_AfterAppendDelegate != null))
            {
                m_AfterAppendDelegate(pLegendEntry, success);
            }
        }
        
        /// <summary>
        /// Unlike AfterAppend, this passes the source collection and the index the entry held
        /// before it was removed.
        /// </summary>
        public void AfterRemove(PView.LegendEntry pLegendEntry, PView.LegendEntries pSource, int oldIndex, bool success)
        {
            if ((m_AfterRemoveDelegate != null))
            {
                m_AfterRemoveDelegate(pLegendEntry, pSource, oldIndex, success);
            }
        }
        
        public void AfterMove(PView.LegendEntry pLegendEntry, PView.LegendEntries pTarget, int newIndex, bool success)
        {
            if ((m_AfterMoveDelegate != null))
            {
                m_AfterMoveDelegate(pLegendEntry, pTarget, newIndex, success);
            }
        }
        
        public void AfterChange(PView.LegendEntry pLegendEntry, short changed, bool success)
        {
            if ((m_AfterChangeDelegate != null))
            {
                m_AfterChangeDelegate(pLegendEntry, changed, success);
            }
        }
        
        /// <summary>
        /// Internal, so only this assembly creates helpers. The assignments leave every slot null
        /// and the cookie zero until the provider fills them in.
        /// </summary>
        internal IGMLegendEntryEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_BeforeAppendDelegate = null;
            this.m_BeforeRemoveDelegate = null;
            this.m_BeforeMoveDelegate = null;
            this.m_BeforeChangeDelegate = null;
            this.m_AfterAppendDelegate = null;
            this.m_AfterRemoveDelegate = null;
            this.m_AfterMoveDelegate = null;
            this.m_AfterChangeDelegate = null;
        }
    }
    
    /// <summary>
    /// Implements the event accessors for the legend entry events on behalf of one COM object. Its
    /// state is three fields: the container passed in, the connection point found in it, and the
    /// list of live helpers. Init assigns the last two together, and the final remove clears them
    /// together.
    /// </summary>
    internal sealed class IGMLegendEntryEvents_EventProvider : PView.IGMLegendEntryEvents_Event, System.IDisposable
    {
        
        /// <summary>
        /// Set once by the constructor and kept for the provider's lifetime, so Init can search it
        /// again after a full teardown.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one helper for each successful add call, in subscription order. It is null before
        /// the first add and again after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means the connection point has not been found yet or has been released. Every add
        /// method checks it to decide whether Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Finds the connection point for the event interface named by the GUID below and starts an
        /// empty helper list. The add methods call it under the lock, and only when no connection
        /// point is held. If the container cannot supply that connection point, FindConnectionPoint
        /// throws before either field is assigned, and the exception passes out through the calling
        /// add method.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // The GUID is built from its 16-byte layout. It must match the interface ID the COM
            // source publishes for these events, or the lookup fails.
            System.Guid tmp = new System.Guid(new byte[] {107, 225, 255, 10, 9, 50, 126, 77, 133, 140, 137, 0, 53, 154, 245, 251});
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out pCP);
            this.m_ConnectionPoint = pCP;
            // A fresh list is created on each Init, so an add after a full teardown starts from an
            // empty list instead of a null one.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each subscription gets its own helper and its own Advise call, even when the same
        /// delegate is added twice. Two adds therefore give two sinks, two cookies and two handler
        /// runs per event. Monitor on this serializes the call with every other add and remove on
        /// this provider, and the finally block releases the lock even when Init or Advise throws.
        /// </summary>
        public void add_BeforeAppend(PView.IGMLegendEntryEvents_BeforeAppendEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    // Set up on demand. The first add, or the first add after the last remove
                    // released everything, finds the connection point here.
                    this.Init();
                }
                PView.IGMLegendEntryEvents_SinkHelper helper = new PView.IGMLegendEntryEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper with the COM source and returns the cookie for this
                // registration. If Advise throws, the helper never reaches the list, so there is
                // nothing to remove later.
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The delegate is stored after Advise returns. Until then the slot is null, so the
                // helper's null check makes it ignore any call that reaches it.
                helper.m_BeforeAppendDelegate = value;
                // Keeping the helper in the list is what lets a later remove find its cookie for
                // Unadvise.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Scans the helpers in subscription order and detaches only the first one whose
        /// BeforeAppend slot equals value. Helpers created by other add methods have this slot null
        /// and are skipped. Delegate Equals compares target and method (and the whole invocation
        /// list for combined delegates), so a new delegate built from the same instance and method
        /// still matches. If nothing matches, the call changes nothing.
        /// </summary>
        public void remove_BeforeAppend(PView.IGMLegendEntryEvents_BeforeAppendEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null when nothing was ever added or after the last helper was removed, so a
                // remove at that point does nothing.
                if ((this.m_aEventSinkHelpers != null))
                {
                    // cnt is the count taken before any removal, so cnt equal to 1 below means the
                    // list has just become empty.
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            PView.IGMLegendEntryEvents_SinkHelper sinkHelper = ((PView.IGMLegendEntryEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_BeforeAppendDelegate != null) 
                                        && sinkHelper.m_BeforeAppendDelegate.Equals(value)))
                            {
                                // The helper leaves the list before Unadvise is called, so if
                                // Unadvise throws, the list no longer holds it.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Example: with helpers [A, B, C] and A matching, cnt is 3, so A
                                // is removed and unadvised while the connection point stays for B
                                // and C. With only A in the list, cnt is 1 and the shared state is
                                // torn down below.
                                if ((cnt > 1))
                                {
                                }
                                else
                                {
                                    // Releases the runtime wrapper's reference to the connection
                                    // point. Clearing both fields afterwards makes the next add
                                    // call Init again instead of reusing a released object.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Only one helper is removed per call. With helpers [A(h), B(h)],
                                // one remove of h detaches A and leaves B subscribed, so a
                                // delegate added twice needs two removes.
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Follows the add_BeforeAppend pattern with the BeforeRemove slot. Helpers for different
        /// events share one connection point and one list, so this Advise reuses a point found by
        /// any earlier add.
        /// </summary>
        public void add_BeforeRemove(PView.IGMLegendEntryEvents_BeforeRemoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                PView.IGMLegendEntryEvents_SinkHelper helper = new PView.IGMLegendEntryEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BeforeRemoveDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches only helpers whose BeforeRemove slot is set. Example: with list
        /// [A(BeforeAppend=h), B(BeforeRemove=h)], remove_BeforeRemove(h) skips A at index 0 and
        /// removes B at index 1. cnt was 2, so the connection point stays for A.
        /// </summary>
        public void remove_BeforeRemove(PView.IGMLegendEntryEvents_BeforeRemoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            PView.IGMLegendEntryEvents_SinkHelper sinkHelper = ((PView.IGMLegendEntryEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_BeforeRemoveDelegate != null) 
                                        && sinkHelper.m_BeforeRemoveDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt > 1))
                                {
                                }
                                else
                                {
                                    // Teardown happens only when the removed helper was the last
                                    // one of any kind, because cnt counts helpers for every event.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a move handler. The new helper forwards only BeforeMove calls, and its cookie
        /// is separate from every other helper's, even one holding the same delegate.
        /// </summary>
        public void add_BeforeMove(PView.IGMLegendEntryEvents_BeforeMoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                PView.IGMLegendEntryEvents_SinkHelper helper = new PView.IGMLegendEntryEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BeforeMoveDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The do-while runs only after the count check passes, so the first index read lies within
        /// the list. index grows by one until it reaches cnt or a match breaks out.
        /// </summary>
        public void remove_BeforeMove(PView.IGMLegendEntryEvents_BeforeMoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            PView.IGMLegendEntryEvents_SinkHelper sinkHelper = ((PView.IGMLegendEntryEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_BeforeMoveDelegate != null) 
                                        && sinkHelper.m_BeforeMoveDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt > 1))
                                {
                                }
                                else
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A BeforeChange handler can change cancel through the helper's ref parameter. This method
        /// only connects that handler to the source.
        /// </summary>
        public void add_BeforeChange(PView.IGMLegendEntryEvents_BeforeChangeEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                PView.IGMLegendEntryEvents_SinkHelper helper = new PView.IGMLegendEntryEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BeforeChangeDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The loop breaks right after a removal, so the count taken before the list shrank is
        /// never used to index past its new end.
        /// </summary>
        public void remove_BeforeChange(PView.IGMLegendEntryEvents_BeforeChangeEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            PView.IGMLegendEntryEvents_SinkHelper sinkHelper = ((PView.IGMLegendEntryEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_BeforeChangeDelegate != null) 
                                        && sinkHelper.m_BeforeChangeDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt > 1))
                                {
                                }
                                else
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// After handlers are registered the same way as before handlers, and the helper passes the
        /// success flag through to them.
        /// </summary>
        public void add_AfterAppend(PView.IGMLegendEntryEvents_AfterAppendEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                PView.IGMLegendEntryEvents_SinkHelper helper = new PView.IGMLegendEntryEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_AfterAppendDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// As with the other removes, removing a delegate that was never added, or was already
        /// removed, leaves every registration and the connection point in place.
        /// </summary>
        public void remove_AfterAppend(PView.IGMLegendEntryEvents_AfterAppendEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            PView.IGMLegendEntryEvents_SinkHelper sinkHelper = ((PView.IGMLegendEntryEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_AfterAppendDelegate != null) 
                                        && sinkHelper.m_AfterAppendDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt > 1))
                                {
                                }
                                else
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The AfterRemove helper gets the source collection and old index from the COM call and
        /// forwards them unchanged.
        /// </summary>
        public void add_AfterRemove(PView.IGMLegendEntryEvents_AfterRemoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                PView.IGMLegendEntryEvents_SinkHelper helper = new PView.IGMLegendEntryEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_AfterRemoveDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches on the AfterRemove slot alone, so an equal delegate held in a BeforeRemove
        /// helper stays registered.
        /// </summary>
        public void remove_AfterRemove(PView.IGMLegendEntryEvents_AfterRemoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            PView.IGMLegendEntryEvents_SinkHelper sinkHelper = ((PView.IGMLegendEntryEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_AfterRemoveDelegate != null) 
                                        && sinkHelper.m_AfterRemoveDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt > 1))
                                {
                                }
                                else
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Each call adds one more sink to the connection point, and the source calls that sink on
        /// every event it raises.
        /// </summary>
        public void add_AfterMove(PView.IGMLegendEntryEvents_AfterMoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                PView.IGMLegendEntryEvents_SinkHelper helper = new PView.IGMLegendEntryEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_AfterMoveDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// When this removes the only helper left, the released connection point means the next add
        /// of any event kind runs Init again.
        /// </summary>
        public void remove_AfterMove(PView.IGMLegendEntryEvents_AfterMoveEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            PView.IGMLegendEntryEvents_SinkHelper sinkHelper = ((PView.IGMLegendEntryEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_AfterMoveDelegate != null) 
                                        && sinkHelper.m_AfterMoveDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt > 1))
                                {
                                }
                                else
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers an AfterChange handler, which receives the changed code and the success flag.
        /// </summary>
        public void add_AfterChange(PView.IGMLegendEntryEvents_AfterChangeEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                PView.IGMLegendEntryEvents_SinkHelper helper = new PView.IGMLegendEntryEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_AfterChangeDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The lock is taken before the list is read, so a concurrent add on this provider cannot
        /// change the count during the scan.
        /// </summary>
        public void remove_AfterChange(PView.IGMLegendEntryEvents_AfterChangeEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            PView.IGMLegendEntryEvents_SinkHelper sinkHelper = ((PView.IGMLegendEntryEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_AfterChangeDelegate != null) 
                                        && sinkHelper.m_AfterChangeDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt > 1))
                                {
                                }
                                else
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Casts the given object to IConnectionPointContainer, so an object without that interface
        /// makes construction throw InvalidCastException. No connection point is looked up until
        /// the first add.
        /// </summary>
        public IGMLegendEntryEvents_EventProvider(object pGMLegendEntries)
        {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(pGMLegendEntries));
        }
        
        /// <summary>
        /// Invokes Finalize through reflection on this instance, because C# code cannot call
        /// Finalize directly. It then calls SuppressFinalize so the collector does not finalize the
        /// object again later.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Sink for the legend's own events, built like the legend entry sink: one public delegate slot
    /// per event plus a cookie, with each call forwarded only when its slot is set. It adds a pair
    /// of events about the legend itself, and its before events declare cancel as out instead of
    /// ref.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _ILegendEvents_SinkHelper : _ILegendEvents
    {
        
        /// <summary>
        /// Each slot stays null unless whoever creates the helper sets it. A null slot makes the
        /// matching method do nothing except clear cancel in the before events.
        /// </summary>
        public _ILegendEvents_BeforeLegendEntryAppendEventHandler m_BeforeLegendEntryAppendDelegate;
        
        public _ILegendEvents_AfterLegendEntryAppendEventHandler m_AfterLegendEntryAppendDelegate;
        
        public _ILegendEvents_BeforeLegendEntryMoveEventHandler m_BeforeLegendEntryMoveDelegate;
        
        public _ILegendEvents_AfterLegendEntryMoveEventHandler m_AfterLegendEntryMoveDelegate;
        
        public _ILegendEvents_BeforeLegendEntryRemoveEventHandler m_BeforeLegendEntryRemoveDelegate;
        
        public _ILegendEvents_AfterLegendEntryRemoveEventHandler m_AfterLegendEntryRemoveDelegate;
        
        public _ILegendEvents_BeforeLegendEntryChangeEventHandler m_BeforeLegendEntryChangeDelegate;
        
        public _ILegendEvents_AfterLegendEntryChangeEventHandler m_AfterLegendEntryChangeDelegate;
        
        /// <summary>
        /// The legend-level pair carries only the changed code, with no entry, collection or index.
        /// </summary>
        public _ILegendEvents_BeforeLegendChangeEventHandler m_BeforeLegendChangeDelegate;
        
        public _ILegendEvents_AfterLegendChangeEventHandler m_AfterLegendChangeDelegate;
        
        /// <summary>
        /// Holds the Advise cookie for this helper, as in the legend entry sink, and is zero until
        /// assigned.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// cancel is an out parameter, so C# requires it to be assigned before the method returns.
        /// Setting it to false first means that with no handler the caller gets false, whatever it
        /// passed in. With a handler, the delegate's own out assignment replaces that false.
        /// </summary>
        public void BeforeLegendEntryAppend(PView.LegendEntry pLegendEntry, PView.LegendEntries pTarget, int newIndex, out bool cancel)
        {
            cancel = false;
            if ((m_BeforeLegendEntryAppendDelegate != null))
            {
                m_BeforeLegendEntryAppendDelegate(pLegendEntry, pTarget, newIndex, out cancel);
            }
        }
        
        /// <summary>
        /// This event has no cancel parameter, and the handler only learns whether the append
        /// succeeded.
        /// </summary>
        public void AfterLegendEntryAppend(PView.LegendEntry pLegendEntry, bool success)
        {
            if ((m_AfterLegendEntryAppendDelegate != null))
            {
                m_AfterLegendEntryAppendDelegate(pLegendEntry, success);
            }
        }
        
        /// <summary>
        /// Defaults cancel to false as in the append case, and the handler receives the target
        /// collection and the new index.
        /// </summary>
        public void BeforeLegendEntryMove(PView.LegendEntry pLegendEntry, PView.LegendEntries pTarget, int newIndex, out bool cancel)
        {
            cancel = false;
            if ((m_BeforeLegendEntryMoveDelegate != null))
            {
                m_BeforeLegendEntryMoveDelegate(pLegendEntry, pTarget, newIndex, out cancel);
            }
        }
        
        /// <summary>
        /// Forwards the target collection, the new index and the success flag unchanged.
        /// </summary>
        public void AfterLegendEntryMove(PView.LegendEntry pLegendEntry, PView.LegendEntries pTarget, int newIndex, bool success)
        {
            if ((m_AfterLegendEntryMoveDelegate != null))
            {
                m_AfterLegendEntryMoveDelegate(pLegendEntry, pTarget, newIndex, success);
            }
        }
        
        /// <summary>
        /// Gets only the entry. cancel is false unless a handler assigns it.
        /// </summary>
        public void BeforeLegendEntryRemove(PView.LegendEntry pLegendEntry, out bool cancel)
        {
            cancel = false;
            if ((m_BeforeLegendEntryRemoveDelegate != null))
            {
                m_BeforeLegendEntryRemoveDelegate(pLegendEntry, out cancel);
            }
        }
        
        /// <summary>
        /// Passes the collection the entry came from and the index it held there.
        /// </summary>
        public void AfterLegendEntryRemove(PView.LegendEntry pLegendEntry, PView.LegendEntries pSource, int oldIndex, bool success)
        {
            if ((m_AfterLegendEntryRemoveDelegate != null))
            {
                m_AfterLegendEntryRemoveDelegate(pLegendEntry, pSource, oldIndex, success);
            }
        }
        
        /// <summary>
        /// Gets the entry and the raw changed code, and cancel starts out false here as well.
        /// </summary>
        public void BeforeLegendEntryChange(PView.LegendEntry pLegendEntry, short changed, out bool cancel)
        {
            cancel = false;
            if ((m_BeforeLegendEntryChangeDelegate != null))
            {
                m_BeforeLegendEntryChangeDelegate(pLegendEntry, changed, out cancel);
            }
        }
        
        /// <summary>
        /// The changed code reaches the handler as received, together with the success flag.
        /// </summary>
        public void AfterLegendEntryChange(PView.LegendEntry pLegendEntry, short changed, bool success)
        {
            if ((m_AfterLegendEntryChangeDelegate != null))
            {
                m_AfterLegendEntryChangeDelegate(pLegendEntry, changed, success);
            }
        }
        
        /// <summary>
        /// Example: with no handler, a call with any changed value returns cancel as false. With a
        /// handler that assigns true, the caller receives true.
        /// </summary>
        public void BeforeLegendChange(short changed, out bool cancel)
        {
            cancel = false;
            if ((m_BeforeLegendChangeDelegate != null))
            {
                m_BeforeLegendChangeDelegate(changed, out cancel);
            }
        }
        
        /// <summary>
        /// Reports the outcome of a legend-level change, and the handler receives changed and
        /// success unchanged.
        /// </summary>
        public void AfterLegendChange(short changed, bool success)
        {
            if ((m_AfterLegendChangeDelegate != null))
            {
                m_AfterLegendChangeDelegate(changed, success);
            }
        }
        
        /// <summary>
        /// Internal constructor. All ten slots start null and the cookie zero, so a new helper
        /// ignores every event until a slot is set.
        /// </summary>
        internal _ILegendEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_BeforeLegendEntryAppendDelegate = null;
            this.m_AfterLegendEntryAppendDelegate = null;
            this.m_BeforeLegendEntryMoveDelegate = null;
            this.m_AfterLegendEntryMoveDelegate = null;
            this.m_BeforeLegendEntryRemoveDelegate = null;
            this.m_AfterLegendEntryRemoveDelegate = null;
            this.m_BeforeLegendEntryChangeDelegate = null;
            this.m_AfterLegendEntryChangeDelegate = null;
            this.m_BeforeLegendChangeDelegate = null;
            this.m_AfterLegendChangeDelegate = null;
        }
    }
}
