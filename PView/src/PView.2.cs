/*
 * Connects .NET event handlers to COM connection points for legend events and style-definition
 * change events, and declares COM class wrappers and enumerations. Each event provider wraps a
 * connection point container and looks up the connection point lazily, on the first handler add.
 * For each added handler it creates one sink helper, advises that helper to the connection point,
 * and keeps the returned cookie with it in a shared list. Removing a handler finds the first
 * helper holding an equal delegate and unadvises its cookie; if that was the only helper, it
 * releases the connection point so the next add starts again from Init. Every add and remove locks
 * on the provider instance.
 */
namespace PView
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Runtime.InteropServices.CustomMarshalers;
    using System.Threading;


    /// <summary>
    /// Bridges the legend event accessors to one COM connection point. All ten event kinds share a
    /// single connection point and a single helper list. Each subscription is a separate sink
    /// helper with its own advise cookie, and only one delegate field on it is set.
    /// </summary>
    internal sealed class _ILegendEvents_EventProvider : _ILegendEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and only read afterwards. Init uses it to find the
        /// connection point again after a full release.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per live subscription, across every event kind. It is null before
        /// the first add and again after the last remove, which is why the remove methods check it
        /// for null.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means not yet looked up, or released after the last helper was removed. The add
        /// methods test this field to decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface and creates a fresh, empty helper
        /// list. Add methods call it only under the lock and only when the connection point is
        /// null. If FindConnectionPoint fails with an error HRESULT, the interop layer raises an
        /// exception before either field is assigned, so the provider stays uninitialized.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            // Identifier of the outgoing event interface, passed to FindConnectionPoint, built
            // from a fixed 16-byte array.
            Guid riid = new Guid(new byte[] { 
                0x68, 0x19, 1, 0xcf, 0x83, 0x10, 0xdd, 0x4a, 0x88, 20, 0xb7, 0x7f, 0x43, 15, 12, 0x25
             });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint)ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Subscribes one handler by giving it its own COM advise. Adding the same delegate twice
        /// creates two helpers and two cookies, so the handler is then called twice per event until
        /// it is removed twice.
        /// </summary>
        public void add_BeforeLegendEntryAppend(_ILegendEvents_BeforeLegendEntryAppendEventHandler handler)
        {
            // Locks on the provider itself. Concurrent adds and removes from any event kind are
            // therefore serialized, and so is any other code that locks on this instance.
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    // First subscription, or first one after everything was removed: the
                    // connection point and list are rebuilt here.
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise is called before the helper enters the list. If Advise throws, the helper
                // is never stored, and the finally block still releases the lock.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                // The cookie is the only handle Unadvise accepts later, so it must be stored on
                // the helper that owns the subscription.
                helper.m_dwCookie = pdwCookie;
                helper.m_BeforeLegendEntryAppendDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most one subscription: the first helper, in list order, whose Append-before
        /// delegate equals the handler. If the handler is unknown, or the list is null, nothing
        /// happens.
        /// </summary>
        public void remove_BeforeLegendEntryAppend(_ILegendEvents_BeforeLegendEntryAppendEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    // Count is taken before any removal, so the check below reflects the list size
                    // before this call. For example, a list holding one Append helper and one Move
                    // helper gives count 2, and removing either helper keeps the connection point
                    // alive for the other.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            // Helpers made for other event kinds leave this field null and are
                            // skipped. The null test also avoids calling Equals on a null
                            // delegate. Delegate equality compares target and method, so a new
                            // delegate over the same method and object still matches.
                            if ((helper.m_BeforeLegendEntryAppendDelegate != null) && helper.m_BeforeLegendEntryAppendDelegate.Equals(handler))
                            {
                                // The helper is taken out of the list before Unadvise. If Unadvise
                                // throws, the helper stays out of the list and the exception
                                // leaves through the finally block.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // True only when this helper was the sole entry in the whole list.
                                // Example: a list holding just [A] gives count 1, so after
                                // removing A the connection point is released and both fields
                                // become null, and the next add calls Init again.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Stops after the first match. Without this, the loop would go on
                                // with indexes shifted by RemoveAt and could read past the
                                // shortened list.
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same flow as the other add methods, except the helper carries only the After-append
        /// delegate.
        /// </summary>
        public void add_AfterLegendEntryAppend(_ILegendEvents_AfterLegendEntryAppendEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AfterLegendEntryAppendDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Looks only at each helper's After-append field, so a delegate registered for a different
        /// event kind is never removed here, even if it is the same method.
        /// </summary>
        public void remove_AfterLegendEntryAppend(_ILegendEvents_AfterLegendEntryAppendEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_AfterLegendEntryAppendDelegate != null) && helper.m_AfterLegendEntryAppendDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a Before-move handler through a new sink and cookie on the shared connection
        /// point.
        /// </summary>
        public void add_BeforeLegendEntryMove(_ILegendEvents_BeforeLegendEntryMoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_BeforeLegendEntryMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Example: with helpers [Append(A), Move(B), Move(B)] (count 3), removing B deletes index
        /// 1 only. The second Move(B) stays subscribed, and the connection point is kept because
        /// count was above 1.
        /// </summary>
        public void remove_BeforeLegendEntryMove(_ILegendEvents_BeforeLegendEntryMoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_BeforeLegendEntryMoveDelegate != null) && helper.m_BeforeLegendEntryMoveDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an After-move subscription. Init runs only if no connection point is currently
        /// held.
        /// </summary>
        public void add_AfterLegendEntryMove(_ILegendEvents_AfterLegendEntryMoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AfterLegendEntryMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Finds the first helper whose After-move delegate equals the handler, unadvises it, and
        /// drops the connection point only when that helper was the last entry.
        /// </summary>
        public void remove_AfterLegendEntryMove(_ILegendEvents_AfterLegendEntryMoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_AfterLegendEntryMoveDelegate != null) && helper.m_AfterLegendEntryMoveDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a Before-remove handler. The helper keeps the cookie so the matching remove
        /// call can unadvise exactly this subscription.
        /// </summary>
        public void add_BeforeLegendEntryRemove(_ILegendEvents_BeforeLegendEntryRemoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_BeforeLegendEntryRemoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The loop bound uses the pre-removal count, but the break right after RemoveAt means the
        /// shortened list is never indexed again.
        /// </summary>
        public void remove_BeforeLegendEntryRemove(_ILegendEvents_BeforeLegendEntryRemoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_BeforeLegendEntryRemoveDelegate != null) && helper.m_BeforeLegendEntryRemoveDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an After-remove subscription under the provider lock, initializing the connection
        /// point on demand.
        /// </summary>
        public void add_AfterLegendEntryRemove(_ILegendEvents_AfterLegendEntryRemoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AfterLegendEntryRemoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one After-remove subscription. If the list is already null because everything
        /// was removed, the call does nothing.
        /// </summary>
        public void remove_AfterLegendEntryRemove(_ILegendEvents_AfterLegendEntryRemoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_AfterLegendEntryRemoveDelegate != null) && helper.m_AfterLegendEntryRemoveDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Each call adds an independent COM subscription for the Before-entry-change event.
        /// </summary>
        public void add_BeforeLegendEntryChange(_ILegendEvents_BeforeLegendEntryChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_BeforeLegendEntryChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches on the Before-entry-change field only. Helpers for other events, whose field
        /// here is null, are skipped by the null test.
        /// </summary>
        public void remove_BeforeLegendEntryChange(_ILegendEvents_BeforeLegendEntryChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_BeforeLegendEntryChangeDelegate != null) && helper.m_BeforeLegendEntryChangeDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an After-entry-change subscription. The stored cookie ties the helper to its
        /// advise.
        /// </summary>
        public void add_AfterLegendEntryChange(_ILegendEvents_AfterLegendEntryChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AfterLegendEntryChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first equal After-entry-change subscription and releases the shared
        /// connection point only if the list held nothing else.
        /// </summary>
        public void remove_AfterLegendEntryChange(_ILegendEvents_AfterLegendEntryChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_AfterLegendEntryChangeDelegate != null) && helper.m_AfterLegendEntryChangeDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a Before-legend-change subscription through the same lazy-init, advise, and store
        /// sequence.
        /// </summary>
        public void add_BeforeLegendChange(_ILegendEvents_BeforeLegendChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_BeforeLegendChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one Before-legend-change subscription. A second call is needed for each extra
        /// time the same handler was added.
        /// </summary>
        public void remove_BeforeLegendChange(_ILegendEvents_BeforeLegendChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_BeforeLegendChangeDelegate != null) && helper.m_BeforeLegendChangeDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an After-legend-change subscription. As with the other adds, any exception from
        /// Advise leaves the list unchanged.
        /// </summary>
        public void add_AfterLegendChange(_ILegendEvents_AfterLegendChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _ILegendEvents_SinkHelper helper = new _ILegendEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AfterLegendChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one After-legend-change subscription, using the same count snapshot and
        /// last-entry release rule as the other remove methods.
        /// </summary>
        public void remove_AfterLegendChange(_ILegendEvents_AfterLegendChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _ILegendEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_ILegendEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_AfterLegendChangeDelegate != null) && helper.m_AfterLegendChangeDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// The cast throws InvalidCastException if the object does not expose
        /// IConnectionPointContainer. No COM lookup happens here; it is deferred until the first
        /// add.
        /// </summary>
        public _ILegendEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink object passed to Advise; the COM source calls it when a style definition changes. With
    /// no class interface generated, COM sees only the implemented event interface. One instance
    /// serves exactly one subscription.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _StyleDefinitionEvents_SinkHelper : _StyleDefinitionEvents
    {
        /// <summary>
        /// Set by the provider right after Advise, and compared with Equals in remove_Change to
        /// find this helper.
        /// </summary>
        public _StyleDefinitionEvents_ChangeEventHandler m_ChangeDelegate;
        /// <summary>
        /// Zero until the provider copies in the cookie returned by Advise. Unadvise is later
        /// called with this value.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Called by the COM event source. If no delegate is set, the call does nothing instead of
        /// throwing.
        /// </summary>
        public void Change()
        {
            if (this.m_ChangeDelegate != null)
            {
                this.m_ChangeDelegate();
            }
        }
        /// <summary>
        /// Internal, so only this assembly creates sinks. The provider fills both fields after
        /// construction.
        /// </summary>
        internal _StyleDefinitionEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangeDelegate = null;
        }
    }


    /// <summary>
    /// Same connection-point scheme as the legend provider, but with a single event kind, so every
    /// helper in the list carries a Change delegate.
    /// </summary>
    internal sealed class _StyleDefinitionEvents_EventProvider : _StyleDefinitionEvents_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the style-definition event interface and starts a new,
        /// empty helper list. It runs only while the connection point is null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            // Identifier of the outgoing interface for this connection point, built from a fixed
            // byte array.
            Guid riid = new Guid(new byte[] { 
                0x6e, 0x34, 0x71, 9, 0x72, 0x9d, 0xd5, 0x11, 0x92, 0x83, 0, 0, 0xe2, 0x2b, 0x9e, 240
             });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint)ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Creates a new sink for the handler, advises it, and records its cookie. Repeated adds of
        /// one delegate produce separate subscriptions.
        /// </summary>
        public void add_Change(_StyleDefinitionEvents_ChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _StyleDefinitionEvents_SinkHelper helper = new _StyleDefinitionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_ChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first helper whose Change delegate equals the handler. When the list held
        /// only that helper, it also releases the connection point and clears the list, so a later
        /// add re-runs Init.
        /// </summary>
        public void remove_Change(_StyleDefinitionEvents_ChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _StyleDefinitionEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        do
                        {
                            helper = (_StyleDefinitionEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if ((helper.m_ChangeDelegate != null) && helper.m_ChangeDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                        }
                        while (index < count);
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Keeps the container only; the connection point is found on the first add_Change.
        /// </summary>
        public _StyleDefinitionEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Each value is a named integer, stored by value, that passes through unchanged to COM calls
    /// typed with this enum.
    /// </summary>
    public enum AdditionalIncludeItemsConstants
    {
        gmtcsIncludeNone = 0,
        gmtcsIncludeOthers = 1
    }

    /// <summary>
    /// COM-backed class whose members are implemented by the underlying COM object; the runtime
    /// forwards each extern call by its dispatch id.
    /// </summary>
    [ComImport, Guid("097134DD-9D72-11D5-9283-0000E22B9EF0"), ClassInterface(ClassInterfaceType.None)]
    public class AnimationPropertiesClass : _AnimationProperties, AnimationProperties, IEnumerable
    {
        /// <summary>
        /// Dispatch id -4 is the standard COM new-enum member. The custom marshaler turns the
        /// returned IEnumVARIANT into a .NET IEnumerator, which lets foreach work over the
        /// collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// vBeforeIndex is optional and passed as a VARIANT; when omitted, the interop layer
        /// supplies a missing value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        public virtual extern void Append([In, MarshalAs(UnmanagedType.Interface)] AnimationProperty pAnimationProperty, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vBeforeIndex);
        /// <summary>
        /// The index is passed as a VARIANT, so the COM side decides which index forms it accepts.
        /// The removed item is returned as an interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnimationProperty Remove([In, MarshalAs(UnmanagedType.Struct)] object vIndex);
    }

    /// <summary>
    /// COM-creatable style class. Its Copy takes a by-reference dispatch object that the COM side
    /// reads and may replace.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None), Guid("3FD99C42-1D62-11D0-99B7-08003601E42C")]
    public class AnyStyleClass : _DGMAnyStyle, AnyStyle
    {
        /// <summary>
        /// pNewStyle is marshaled as IDispatch in both directions, so the caller's variable can
        /// refer to a different object after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010001)]
        public virtual extern void Copy([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }

    /// <summary>
    /// These values are hidden from type-library browsers but still usable from code.
    /// </summary>
    public enum AreaShapeConstants
    {
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        gmrssRectangle = 1,
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        gmrssEllipse = 2,
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        gmrssManmade = 3,
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        gmrssLake = 4,
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        gmrssNatural = 5
    }

    /// <summary>
    /// COM-creatable area style wrapper. Copy follows the same in/out dispatch convention as the
    /// other style classes.
    /// </summary>
    [ComImport, Guid("A374538D-E404-11CF-99AF-08003601E42C"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public class AreaStyleClass : _DGMAreaStyle, AreaStyle
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010001)]
        public virtual extern void Copy([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }

    /// <summary>
    /// COM-creatable bitmap style wrapper. Calls on it go to the COM object through the declared
    /// dispatch ids.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("A3745382-E404-11CF-99AF-08003601E42C"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public class BitmapStyleClass : _DGMBitmapStyle, BitmapStyle
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010001)]
        public virtual extern void Copy([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }

    /// <summary>
    /// Integer constants passed to COM members typed with this enum.
    /// </summary>
    public enum ClassTypeConstants
    {
        gmtcctUniqueValue = 1,
        gmtcctRange = 2,
        gmtcctOther = 3
    }

    /// <summary>
    /// COM-creatable color scheme. Its Colors property is exposed through explicit get and set
    /// methods.
    /// </summary>
    [ComImport, Guid("8BEF86E1-366F-11D0-A5F7-080036534602"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class ColorSchemeClass : _DGMColorScheme, ColorScheme
    {
        /// <summary>
        /// Getter and setter share dispatch id 0x60010006 and are marked SpecialName, which makes
        /// them the two accessors of one property. The value is returned as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010006), SpecialName]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object get_Colors();
        /// <summary>
        /// The value is passed by reference as a VARIANT, so the COM side receives the caller's
        /// variable rather than a fresh copy of the value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010006), SpecialName]
        public virtual extern void set_Colors([In, MarshalAs(UnmanagedType.Struct)] ref object pvsaColorScheme);
    }

    /// <summary>
    /// Integer constants passed as-is to COM members typed with this enum.
    /// </summary>
    public enum ColorSchemeConstants
    {
        gmcsStandard = 1,
        gmcsRamp = 2
    }
}
