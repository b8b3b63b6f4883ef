/*
 * Wraps GMService COM components for .NET. Three pairs of sink helper and event provider classes
 * turn COM connection-point events into delegate calls, and ComImport classes and enums expose the
 * library's services and constants. When a handler is added, the provider finds the connection
 * point on first use, creates a sink, calls Advise and stores the sink with its cookie. The COM
 * source then calls the sink, which forwards the call to the delegate. Removing a handler
 * unadvises its sink, and removing the last one releases the connection point, so a later add
 * starts over.
 */
namespace GMService
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    #region Event interface helper classes
    
    /// <summary>
    /// Receives Change calls from the COM source as an implementation of __PreferenceSet and
    /// forwards them to one delegate. Each added handler gets its own instance, so one sink matches
    /// exactly one Advise registration.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __PreferenceSet_SinkHelper : GMService.__PreferenceSet {
        
        /// <summary>
        /// Handler to call. add_Change sets it only after Advise, and remove_Change compares it to
        /// find which sink to drop.
        /// </summary>
        public __PreferenceSet_ChangeEventHandler m_ChangeDelegate;
        
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise; remove_Change passes it to Unadvise to
        /// cancel this sink's registration.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// All four arguments are passed by reference, so whatever the handler assigns to them is
        /// seen by the COM caller after the call returns.
        /// </summary>
        public void Change(ref string preferenceName, ref object preferenceValue, ref short firstFlag, ref short secondFlag) {
            // The delegate is still null between Advise and its assignment in add_Change, so a
            // Change arriving in that window is dropped instead of throwing.
            if ((m_ChangeDelegate != null)) {
                m_ChangeDelegate(ref preferenceName, ref preferenceValue, ref firstFlag, ref secondFlag);
            }
        }
        
        /// <summary>
        /// Starts with no cookie and no handler; add_Change fills in both.
        /// </summary>
        internal __PreferenceSet_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ChangeDelegate = null;
        }
    }
    
    internal sealed partial class __PreferenceSet_EventProvider : GMService.__PreferenceSet_Event, IDisposable {
        
        /// <summary>
        /// Source object given to the constructor; Init asks it for the connection point of the
        /// event interface.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per added handler, in the order added. It is null before the first
        /// add and after the last sink is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null until the first add. It also signals that Init must run again, because
        /// remove_Change sets it back to null when the last sink goes.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point by the event interface identifier built from the byte
        /// array, then starts a fresh, empty sink list. Called only from add_Change while the lock
        /// is held.
        /// </summary>
        private void Init() {
            IConnectionPoint tmp;
            tmp = null;
            System.Guid eventId = new System.Guid(new byte[] { 23, 147, 56, 116, 95, 162, 209, 17, 184, 170, 0, 96, 151, 56, 49, 122 });
            m_ConnectionPointContainer.FindConnectionPoint(ref eventId, out tmp);
            m_ConnectionPoint = tmp;
            m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Subscribes a handler: connects lazily, registers a new sink with the COM source and
        /// records the sink so removal can find it. Adding the same handler twice creates two
        /// sinks, so it runs twice per event.
        /// </summary>
        public void add_Change(GMService.__PreferenceSet_ChangeEventHandler handler) {
            // Locking the provider instance serializes adds and removes, which keeps the list, the
            // cookies and the connection point consistent with each other.
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                GMService.__PreferenceSet_SinkHelper sinkHelper = new GMService.__PreferenceSet_SinkHelper();
                int cookie = 0;
                // If Advise throws, the sink is never added to the list, so no unregistered cookie
                // is left behind for remove_Change.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_ChangeDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Unsubscribes only the first sink whose delegate equals the handler. A handler that was
        /// never added, or a call made before any add, changes nothing.
        /// </summary>
        public void remove_Change(GMService.__PreferenceSet_ChangeEventHandler handler) {
            lock (this) {
                if ((m_aEventSinkHelpers != null)) {
                    int count;
                    // count is read before the removal, so it shows whether the sink about to be
                    // removed is the last one.
                    count = m_aEventSinkHelpers.Count;
                    int index;
                    index = 0;
                    if ((0 < count)) {
                        for (; (index < count); index = (index + 1)) {
                            GMService.__PreferenceSet_SinkHelper sinkHelper;
                            sinkHelper = ((GMService.__PreferenceSet_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_ChangeDelegate != null) 
                                        && sinkHelper.m_ChangeDelegate.Equals(handler))) {
                                // The loop ends right after RemoveAt, so the shift of later items
                                // never affects the iteration.
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Other sinks remain, so the connection point stays open. Example:
                                // with two handlers, the first removal sees count 2 and breaks
                                // here, and the second sees count 1 and goes on to release.
                                if ((count > 1)) {
                                    break;
                                }
                                // The last sink is gone, so the connection point is released and
                                // both fields are nulled. The next add_Change then sees a null
                                // connection point and runs Init again.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Only stores the source; the connection point is not looked up until the first handler is
        /// added. The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer.
        /// </summary>
        public __PreferenceSet_EventProvider(object connectionPointContainer) {
            m_ConnectionPointContainer = ((IConnectionPointContainer)(connectionPointContainer));
        }
        
        /// <summary>
        /// Invokes Finalize through reflection, which dispatches to this instance's override if
        /// there is one. It then suppresses finalization so the garbage collector does not run
        /// Finalize a second time.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Same sink pattern as the preference sink, for ErrOccured events, with one instance per added
    /// handler.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __GeocodingDirectoryService_SinkHelper : GMService.__GeocodingDirectoryService {
        
        public GMService.__GeocodingDirectoryService_ErrOccuredEventHandler m_ErrOccuredDelegate;
        
        public int m_dwCookie;
        
        /// <summary>
        /// Only handled is passed by reference, so the handler can tell the COM source whether it
        /// dealt with the error. Number, source and description are passed by value.
        /// </summary>
        public void ErrOccured(int errorNumber, string source, string description, ref bool handled) {
            if ((m_ErrOccuredDelegate != null)) {
                m_ErrOccuredDelegate(errorNumber, source, description, ref handled);
            }
        }
        
        internal __GeocodingDirectoryService_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_ErrOccuredDelegate = null;
        }
    }
    
    internal sealed partial class __GeocodingDirectoryService_EventProvider : GMService.__GeocodingDirectoryService_Event, IDisposable {
        
        /// <summary>
        /// Same roles as in the preference provider: the source, the sink list and the lazily found
        /// connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        
        private ArrayList m_aEventSinkHelpers;
        
        private IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            IConnectionPoint tmp;
            tmp = null;
            System.Guid eventId = new System.Guid(new byte[] { 134, 200, 87, 63, 37, 58, 203, 79, 178, 121, 241, 4, 164, 144, 230, 139 });
            m_ConnectionPointContainer.FindConnectionPoint(ref eventId, out tmp);
            m_ConnectionPoint = tmp;
            m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Same sequence as add_Change: connect lazily, Advise, then store the cookie and delegate
        /// and record the sink.
        /// </summary>
        public void add_ErrOccured(GMService.__GeocodingDirectoryService_ErrOccuredEventHandler handler) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                GMService.__GeocodingDirectoryService_SinkHelper sinkHelper = new GMService.__GeocodingDirectoryService_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_ErrOccuredDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Same removal rule as remove_Change: only the first matching sink is removed, and the
        /// connection point is released when the last one goes.
        /// </summary>
        public void remove_ErrOccured(GMService.__GeocodingDirectoryService_ErrOccuredEventHandler handler) {
            lock (this) {
                if ((m_aEventSinkHelpers != null)) {
                    int count;
                    count = m_aEventSinkHelpers.Count;
                    int index;
                    index = 0;
                    if ((0 < count)) {
                        for (; (index < count); index = (index + 1)) {
                            GMService.__GeocodingDirectoryService_SinkHelper sinkHelper;
                            sinkHelper = ((GMService.__GeocodingDirectoryService_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_ErrOccuredDelegate != null) 
                                        && sinkHelper.m_ErrOccuredDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        public __GeocodingDirectoryService_EventProvider(object connectionPointContainer) {
            m_ConnectionPointContainer = ((IConnectionPointContainer)(connectionPointContainer));
        }
        
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Sink for Panned events. It forwards the view by reference, so the handler may replace it for
    /// the caller, and passes the coordinates by value.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __AutoPanService_SinkHelper : GMService.__AutoPanService {
        
        public GMService.__AutoPanService_PannedEventHandler m_PannedDelegate;
        
        public int m_dwCookie;
        
        public void Panned(ref object view, int x, int y) {
            if ((m_PannedDelegate != null)) {
                m_PannedDelegate(ref view, x, y);
            }
        }
        
        internal __AutoPanService_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_PannedDelegate = null;
        }
    }
    
    internal sealed partial class __AutoPanService_EventProvider : GMService.__AutoPanService_Event, IDisposable {
        
        private IConnectionPointContainer m_ConnectionPointContainer;
        
        private ArrayList m_aEventSinkHelpers;
        
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Same lookup as the other providers, using this event interface's own identifier from the
        /// byte array.
        /// </summary>
        private void Init() {
            IConnectionPoint tmp;
            tmp = null;
            System.Guid eventId = new System.Guid(new byte[] { 40, 147, 56, 116, 95, 162, 209, 17, 184, 170, 0, 96, 151, 56, 49, 122 });
            m_ConnectionPointContainer.FindConnectionPoint(ref eventId, out tmp);
            m_ConnectionPoint = tmp;
            m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Subscribes a Panned handler with its own sink and cookie, connecting first if no
        /// connection point is held.
        /// </summary>
        public void add_Panned(GMService.__AutoPanService_PannedEventHandler handler) {
            lock (this) {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                GMService.__AutoPanService_SinkHelper sinkHelper = new GMService.__AutoPanService_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_PannedDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        
        /// <summary>
        /// Unadvises the first sink holding this handler, and releases the connection point if that
        /// sink was the last one.
        /// </summary>
        public void remove_Panned(GMService.__AutoPanService_PannedEventHandler handler) {
            lock (this) {
                if ((m_aEventSinkHelpers != null)) {
                    int count;
                    count = m_aEventSinkHelpers.Count;
                    int index;
                    index = 0;
                    if ((0 < count)) {
                        for (; (index < count); index = (index + 1)) {
                            GMService.__AutoPanService_SinkHelper sinkHelper;
                            sinkHelper = ((GMService.__AutoPanService_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_PannedDelegate != null) 
                                        && sinkHelper.m_PannedDelegate.Equals(handler))) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        public __AutoPanService_EventProvider(object connectionPointContainer) {
            m_ConnectionPointContainer = ((IConnectionPointContainer)(connectionPointContainer));
        }
        
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
    #endregion
    
    /// <summary>
    /// ComImport class: the runtime creates the COM object named by the Guid. Its extern members
    /// marked InternalCall have no .NET body and are dispatched to that object.
    /// </summary>
    [ComImport()]
    [Guid("BE92A763-4F35-4A77-87C5-5731632A92BE")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class ApplySpatialFilterServiceClass : GMService._ApplySpatialFilterService, GMService.ApplySpatialFilterService {
        
        /// <summary>
        /// DispId is the dispatch identifier used when Execute is called through late binding.
        /// </summary>
        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Execute();
    }
    
    [ComImport()]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    [Guid("11FA0230-F351-11D2-800E-00104B62BC40")]
    public class AttachTableServiceClass : GMService._AttachTableService, GMService.AttachTableService {
        
        [DispId(1610809353)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Execute();
    }
    
    /// <summary>
    /// ComSourceInterfaces names __AutoPanService as the outgoing event interface. Together with
    /// __AutoPanService_Event, this lets .NET code attach Panned handlers, which reach the COM
    /// source through the event provider's Advise calls.
    /// </summary>
    [ComImport()]
    [ClassInterface(((short)(0)))]
    [ComSourceInterfaces("GMService.__AutoPanService\0\0")]
    [Guid("74389327-A25F-11D1-B8AA-00609738317A")]
    [TypeLibType(((short)(2)))]
    public class AutoPanServiceClass : GMService._AutoPanService, GMService.AutoPanService, GMService.__AutoPanService_Event {
        
        /// <summary>
        /// Window coordinates are passed in by value.
        /// </summary>
        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AutoPan([In()] int WindowX, [In()] int WindowY);
        
        [DispId(1610809352)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DisplayAutoPanZone([In()] bool DisplayToggle);
        
        [TypeLibFunc(((short)(64)))]
        [DispId(1610809354)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void TimerExpired();
    }
    
    /// <summary>
    /// Values are explicit and start at 1, so 0 is not a named member.
    /// </summary>
    [TypeLibType(((short)(16)))]
    [Guid("3ECB9BF4-D2AE-4864-A627-57DEC3B8A7CB")]
    public enum ConnectionsVisibleConstants {
        
        gmcvReadOnly = 1,
        
        gmcvReadWrite = 2,
    }
    
    /// <summary>
    /// Each value is a distinct power of two, so the values combine as bit flags. For example,
    /// gmcfCategoriesHideQuery | gmcfQueriesHideEmpty is 9, and a bitwise AND of 9 with 8 tests the
    /// second flag.
    /// </summary>
    [Guid("F1621716-9412-4F96-9B9E-A2386C4E68D5")]
    [TypeLibType(((short)(16)))]
    public enum ContentFilterConstants {
        
        gmcfCategoriesHideQuery = 1,
        
        gmcfCategoriesHideEmptyCategories = 2,
        
        gmcfReferenceFeaturesHideEmpty = 4,
        
        gmcfQueriesHideEmpty = 8,
        
        gmcfSelectSetHideEmpty = 16,
    }
    
    /// <summary>
    /// Imported class that also implements PDBPipe.IFieldProviderCallback. Its properties appear as
    /// get_ and set_ method pairs, and both methods of a pair share one DispId.
    /// </summary>
    [ComImport()]
    [ClassInterface(((short)(0)))]
    [Guid("A6948F29-E6BA-11D2-A077-0800368EFF02")]
    [TypeLibType(((short)(2)))]
    public class CoordGeocodePipeClass : GMService._CoordGeocodePipe, GMService.CoordGeocodePipe, PDBPipe.IFieldProviderCallback {
        
        /// <summary>
        /// Setters take the value by reference as In and Out, so the COM side receives the value
        /// and may write back through the same argument.
        /// </summary>
        [DispId(1745027079)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_CoordSystem([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref PCSS.CoordSystem p0);
        
        [DispId(1745027079)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern PCSS.CoordSystem get_CoordSystem();
        
        [DispId(1745027078)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_InputRecordset([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref GDO.GRecordset p0);
        
        [DispId(1745027078)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GDO.GRecordset get_InputRecordset();
        
        /// <summary>
        /// Field names are marshaled as BSTR strings in both directions.
        /// </summary>
        [DispId(1745027077)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_InputFirstCoordFieldName([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        [DispId(1745027077)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_InputFirstCoordFieldName();
        
        [DispId(1745027076)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_InputSecondCoordFieldName([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        [DispId(1745027076)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_InputSecondCoordFieldName();
        
        [DispId(1745027075)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_InputHeightFieldName([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        [DispId(1745027075)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_InputHeightFieldName();
        
        [DispId(1745027074)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_OutputGeometryFieldName([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        [DispId(1745027074)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_OutputGeometryFieldName();
        
        [DispId(1745027073)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_OutputStatusFieldName([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        [DispId(1745027073)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_OutputStatusFieldName();
        
        /// <summary>
        /// These members carry no DispId attribute, unlike the property accessors above.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetupRecordset();
        
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PopulateField([In()] [MarshalAs(UnmanagedType.Interface)] GDO.GField AddedField);
        
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ValidatePropertySet();
        
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RecordsetClosed();
        
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RecordsetUpdateCalled();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void RecordsetLoaded([In()] [MarshalAs(UnmanagedType.Interface)] PDBPipe.AddFieldsPipe AddFieldsPipe);
        
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void BeginCompletePass();
        
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EndCompletePass();
    }
    
    /// <summary>
    /// Values run from 0 to 4 without gaps, so unlike ContentFilterConstants they can't be OR-ed
    /// safely: 1 | 2 gives 3, the same as GM_FTS_STATIC_QUEUE.
    /// </summary>
    [Guid("6AB0A6B2-F5FE-4018-AD90-E886EE0B30CD")]
    [TypeLibType(((short)(16)))]
    public enum FTS_QueueTypes {
        
        GM_FTS_FEATURE_QUEUE = 0,
        
        GM_FTS_QUERY_QUEUE = 1,
        
        GM_FTS_DYNAMIC_QUEUE = 2,
        
        GM_FTS_STATIC_QUEUE = 3,
        
        GM_FTS_SUBQUEUE = 4,
    }
    
    /// <summary>
    /// Imported class whose Application property is exposed as a get_ and set_ pair with one shared
    /// DispId, marshaled as IDispatch.
    /// </summary>
    [ComImport()]
    [Guid("A64EE0E2-380D-4530-A468-E6E6EE33B9ED")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class FeatureTreeviewServiceClass : GMService._FeatureTreeviewService, GMService.FeatureTreeviewService {
        
        [DispId(1745027075)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Application([In()] [Out()] [MarshalAs(UnmanagedType.IDispatch)] ref object p0);
        
        [DispId(1745027075)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object get_Application();
        
        /// <summary>
        /// Populate passes the control by reference as IDispatch, so the COM object can replace the
        /// reference the caller holds.
        /// </summary>
        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Populate([In()] [Out()] [MarshalAs(UnmanagedType.IDispatch)] ref object oControl);
    }
}
