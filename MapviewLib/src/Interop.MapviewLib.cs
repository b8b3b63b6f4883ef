/*
 * Wraps a COM map-view control for .NET. GMMapViewClass and the dispatch interface _DMapview
 * expose the control's properties and methods by dispatch id, and _DMapviewEvents describes the
 * single BeforeSetCursor event it raises. Event subscription runs through
 * _DMapviewEvents_EventProvider: on the first add it looks up the control's connection point for
 * _DMapviewEvents, then advises one _DMapviewEvents_SinkHelper per handler and keeps those sinks,
 * with their cookies, in a list. When the control calls a sink, the sink forwards to its stored
 * delegate, which may rewrite the cursor through a ref argument. Removing the last handler
 * unadvises, releases the connection point and resets the provider so a later add starts over.
 */
namespace MapviewLib {
    /// <summary>
    /// Sink object handed to the control's connection point, one instance per subscribed handler.
    /// The control calls BeforeSetCursor on it through _DMapviewEvents, and the sink passes the
    /// call on to the one delegate it holds. FHidden keeps the type out of type browsers.
    /// ClassInterfaceType.None means no class interface is generated, so COM sees the sink only
    /// through the interfaces it implements, which is what the connection point needs.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DMapviewEvents_SinkHelper : _DMapviewEvents {

        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this sink. The provider passes it back to
        /// Unadvise when the handler is removed, so it must hold the exact value Advise produced.
        /// The constructor sets it to 0, and the provider overwrites it right after Advise.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Handler this sink forwards to. The provider also compares it against the handler passed
        /// to remove_BeforeSetCursor to find which sink to tear down, so each sink carries exactly
        /// one handler, never a combined list.
        /// </summary>
        public MapviewLib._DMapviewEvents_BeforeSetCursorEventHandler m_BeforeSetCursorDelegate;

        /// <summary>
        /// Entry point the control calls through the connection point. lInputCursor is the cursor
        /// the control is about to set, and plOutputCursor is passed by reference so the handler
        /// can replace it.
        /// </summary>
        public void BeforeSetCursor(int lInputCursor, ref int plOutputCursor) {
            // With no delegate set, the call returns and plOutputCursor keeps whatever value the
            // control passed in, so the control's own choice stands. This case can arise if the
            // control calls back between Advise and the provider storing the handler.
            if ((this.m_BeforeSetCursorDelegate != null)) {
                this.m_BeforeSetCursorDelegate(lInputCursor, ref plOutputCursor);
                return;
            }
        }

        /// <summary>
        /// Internal, so sinks are only created by the provider in this assembly. Both fields start
        /// empty, and the provider fills them in after creating the sink.
        /// </summary>
        internal _DMapviewEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_BeforeSetCursorDelegate = null;
        }
    }

    /// <summary>
    /// Handler signature for BeforeSetCursor. The first argument is read-only input. The second is
    /// marked In and Out, so the handler sees the control's proposed cursor and any value it writes
    /// goes back to the control. ComVisible(false) keeps the delegate type itself out of COM.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMapviewEvents_BeforeSetCursorEventHandler(
        [global::System.Runtime.InteropServices.InAttribute()] int lInputCursor,
        [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref int plOutputCursor);

    internal sealed partial class _DMapviewEvents_EventProvider : _DMapviewEvents_Event, System.IDisposable {

        /// <summary>
        /// The control, seen as a connection-point container. The constructor sets it once, and
        /// Init queries it for the _DMapviewEvents connection point whenever the provider has none,
        /// which is on the first add and again after the last handler was removed.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Live sinks in subscription order, one per added handler, including duplicates. Init
        /// creates the list, and it is null before the first add and again after the last handler
        /// is removed. remove_BeforeSetCursor checks for that null before touching it.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Connection point for _DMapviewEvents. A null value means the provider is not connected:
        /// add_BeforeSetCursor treats null as the cue to run Init, and remove_BeforeSetCursor sets
        /// it back to null after releasing it once no sinks remain.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Connects the provider lazily and runs only under the lock in add_BeforeSetCursor. It
        /// asks the container for the connection point whose interface id equals the Guid on
        /// _DMapviewEvents, then starts a fresh, empty sink list. If the container reports no such
        /// connection point, FindConnectionPoint fails and the exception propagates to the add
        /// call.
        /// </summary>
        private void Init() {
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp_ConnectionPoint = null;
            // This Guid must stay identical to the GuidAttribute on _DMapviewEvents below.
            // Otherwise the lookup asks for a different event interface than the one the sinks
            // implement.
            global::System.Guid tmp_guid = new System.Guid("47E3FD0F-88A2-11CF-A17B-08003606E802");
            // FindConnectionPoint takes the interface id by reference and returns the connection
            // point through its out parameter.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp_guid, out tmp_ConnectionPoint);
            this.m_ConnectionPoint = ((global::System.Runtime.InteropServices.ComTypes.IConnectionPoint)(tmp_ConnectionPoint));
            // Replaces any earlier list. This is only reached when m_ConnectionPoint was null, and
            // at that point the list is either not created yet or was set to null by the last
            // removal.
            this.m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }

        /// <summary>
        /// Event add accessor. Each call advises a brand-new sink with the control, even for a
        /// handler that is already subscribed. For example, adding the same handler twice creates
        /// two sinks with two cookies, and the control then calls it twice per event.
        /// </summary>
        public void add_BeforeSetCursor(MapviewLib._DMapviewEvents_BeforeSetCursorEventHandler handler) {
            // Locking on the provider makes Init, Advise and the list update one step with respect
            // to remove_BeforeSetCursor, so two threads cannot both run Init or see a
            // half-registered sink.
            lock (this) {
                // First subscription, or the first one after all handlers were removed. The
                // connection point and the list are recreated here.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                // New sink for this handler alone. Its cookie and delegate are not set yet.
                MapviewLib._DMapviewEvents_SinkHelper tmp_SinkHelper = new MapviewLib._DMapviewEvents_SinkHelper();
                int tmp_dwCookie;
                // Registers the sink with the control. The control may call the sink from this
                // point on. If Advise throws, the handler is not recorded and nothing else
                // changes.
                this.m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_dwCookie);
                // Stores the cookie on the sink itself so removal can find the right cookie from
                // the sink alone, without a separate map.
                tmp_SinkHelper.m_dwCookie = tmp_dwCookie;
                // The delegate is set only after Advise succeeds. Until then the sink's null check
                // makes any early callback a no-op.
                tmp_SinkHelper.m_BeforeSetCursorDelegate = handler;
                // Adds the sink to the list only after registration succeeded, so every entry in
                // the list has a valid cookie.
                this.m_aEventSinkHelpers.Add(tmp_SinkHelper);
            }
        }

        /// <summary>
        /// Event remove accessor. It scans the sinks in subscription order, tears down the first
        /// one whose delegate equals the handler, and stops. If the handler was added twice, one
        /// remove leaves the other subscription in place. If no sink matches, or nothing was ever
        /// added, it does nothing.
        /// </summary>
        public void remove_BeforeSetCursor(MapviewLib._DMapviewEvents_BeforeSetCursorEventHandler handler) {
            // Same lock as add_BeforeSetCursor, so removal never interleaves with Init or with a
            // sink being added.
            lock (this) {
                // Null means no add has happened yet or the last handler was already removed, and
                // there is nothing to detach.
                if ((this.m_aEventSinkHelpers != null)) {
                    // The count is read once before the loop. The loop exits right after any
                    // removal, so the shrinking list never runs past this cached bound.
                    int tmp_count = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    while ((i < tmp_count)) {
                        MapviewLib._DMapviewEvents_SinkHelper tmp_SinkHelper = ((MapviewLib._DMapviewEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Delegate equality compares target and method, so a new delegate built
                        // from the same instance method matches the stored one. Sinks with a null
                        // delegate are skipped.
                        if (((tmp_SinkHelper.m_BeforeSetCursorDelegate != null) 
                                    && tmp_SinkHelper.m_BeforeSetCursorDelegate.Equals(handler))) {
                            // Drops the sink from the list before unadvising. If Unadvise throws,
                            // the entry is already gone and the exception leaves the accessor.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // Detaches the sink from the control using the cookie recorded when it
                            // was added, so the control stops calling it.
                            this.m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                            // tmp_count is the size before removal. Above 1, other sinks remain
                            // connected, so the connection point stays open. For example, with
                            // handlers A and B added, removing A sees a count of 2, removes sink
                            // 0, unadvises it and stops, leaving only B's sink.
                            if ((tmp_count > 1)) {
                                break;
                            }
                            // The removed sink was the only one, since the count was 1. The
                            // provider releases its reference to the connection point's
                            // runtime-callable wrapper so the COM object is not held after the
                            // last unsubscribe. Continuing the example, removing B now reaches
                            // this line.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            // Clearing both fields returns the provider to its unconnected state.
                            // The next add sees the null connection point and runs Init again, and
                            // any later remove sees the null list and returns.
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        // Advance only when this sink did not match. Every match path leaves the
                        // loop through break.
                        i = (i + 1);
                    }
                }
            }
        }

        /// <summary>
        /// Stores the control object as a connection-point container. The cast throws
        /// InvalidCastException when the object does not implement IConnectionPointContainer.
        /// Nothing else is connected until the first handler is added.
        /// </summary>
        public _DMapviewEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }

        /// <summary>
        /// Runs finalization work on demand and then tells the garbage collector not to run it
        /// again.
        /// </summary>
        public void Dispose() {
            // Gets Object.Finalize through reflection, since it is protected, and invokes it on
            // this instance. Invoke on a virtual method dispatches to the most derived override,
            // so any finalizer on this type runs here.
            typeof(object).GetMethod("Finalize", global::System.Reflection.BindingFlags.Instance | global::System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Without this call the garbage collector would finalize the object again later,
            // repeating the work just done.
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Named int values for cursor types. The class is abstract and has only constants, so it
    /// serves purely as a scope for the names. The values are not contiguous and not ordered by
    /// name, so code must compare against the names rather than rely on ranges or ordering.
    /// </summary>
    public abstract class CursorTypeConstants {

        /// <summary>
        /// Each value here is a compile-time constant and is copied into any assembly that uses it.
        /// Changing one means rebuilding those callers too.
        /// </summary>
        public const int gmmvctCrossHair = 106;

        public const int gmmvctCrossHairZeroTolerance = 170;

        public const int gmmvctCrossHairOnEndPoint = 173;

        public const int gmmvctCrossHairOnElement = 167;

        public const int gmmvctCrossHairOnVertex = 168;

        /// <summary>
        /// Arrow variants follow, each with its own distinct value. No two constants in this class
        /// share a value, so a cursor int maps back to at most one name here.
        /// </summary>
        public const int gmmvctNWArrow = 126;

        public const int gmmvctNWArrowWithEllipsis = 146;

        public const int gmmvctNWArrowOnEndPoint = 176;

        public const int gmmvctNWArrowOnElement = 175;

        public const int gmmvctNWArrowOnVertex = 174;

        public const int gmmvctPan = 171;

        public const int gmmvctRotate = 169;

        public const int gmmvctZoomIn = 187;

        public const int gmmvctZoomOut = 188;

        /// <summary>
        /// The only value in this class below 100. Code that checks cursor values against ranges
        /// has to allow for it.
        /// </summary>
        public const int gmmvctCustomCursor = 99;

        public const int gmmvctCrossHairOnCorner = 190;

        public const int gmmvctCrossHairOnMidPoint = 191;

        public const int gmmvctCrossHairOnOrigin = 192;

        public const int gmmvctRasterOpenSymbol = 193;

        public const int gmmvctRasterClosedSymbol = 194;

        public const int gmmvctRasterIntersection = 195;

        public const int gmmvctRasterEndPoint = 196;

        public const int gmmvctRasterCorner = 197;

        public const int gmmvctRasterCenter = 198;

        public const int gmmvctCrossHairOnIntersection = 199;

        public const int gmmvctCrossHairOnTangent = 210;

        public const int gmmvctCrossHairOnPerpendicular = 211;

        /// <summary>
        /// The highest value in this class. Any new constant should keep values unique so reverse
        /// lookups stay unambiguous.
        /// </summary>
        public const int gmmvctBlank = 219;
    }


    /// <summary>
    /// Runtime-callable wrapper class for the map-view control. ComImport with this Guid means
    /// creating an instance activates the COM object, and every extern member is dispatched by the
    /// runtime to it. ClassInterfaceType.None (value 0) adds no class interface.
    /// ComSourceInterfaces names _DMapviewEvents as the event source interface, which is what ties
    /// this class's events to the connection-point machinery above.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("47E3FD0D-88A2-11CF-A17B-08003606E802")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("MapviewLib._DMapviewEvents\0\0")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(34)))]
    public class GMMapViewClass : GMMapView, _DMapviewEvents_Event, _DMapview {
        /// <summary>
        /// Every property and method here carries the same DispId as its counterpart in _DMapview,
        /// and the runtime calls the control by those ids. A member whose DispId drifts from the
        /// interface's would reach a different control member. Note that ids are not contiguous: 6
        /// through 15, 19 and others belong to methods.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)] public virtual extern double ZoomFactor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(2)] public virtual extern double DisplayScale { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] public virtual extern global::PView.Legend Legend { get; set; }
        /// <summary>
        /// Typed as object, so the control may return any COM object or variant here. Callers must
        /// cast and check the result themselves.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)] public virtual extern object Parent { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(5)] public virtual extern global::PCSS.CoordSystemsMgr CoordSystemsMgr { get; set; }
        /// <summary>
        /// Dispatch uses id 16, falling between the method ids up to 15 and the HighlightedObjects
        /// property at 17. Ids are assigned per member, not grouped by kind.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)] public virtual extern object Dispatch { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(17)] public virtual extern global::PView.DisplayedObjects HighlightedObjects { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(18)] public virtual extern global::PView.DisplayedObjects MapViewSelectedObjects { get; set; }
        /// <summary>
        /// Colors are plain ints. This file defines no packing or range for them, so whatever
        /// format the control expects must come from the caller.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(20)] public virtual extern int HighlightColor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(21)] public virtual extern int SelectColor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(22)] public virtual extern int BackgroundColor { get; set; }
        /// <summary>
        /// Window handle exposed as a 32-bit int rather than IntPtr. The wrapper carries handles
        /// only at that width.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(26)] public virtual extern int HWnd { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(27)] public virtual extern bool ConsumedEvent { get; set; }
        /// <summary>
        /// SelectBehavior and SelectBehaviorConditions are ints. MapSelectBehaviorConstants below
        /// holds named values whose two groups reuse 1 and 2, so names from the wrong group would
        /// still compile and pass.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(28)] public virtual extern int SelectBehavior { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(31)] public virtual extern double SelectBehaviorZoomFactor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(32)] public virtual extern int SelectBehaviorConditions { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(34)] public virtual extern double DefaultZ { get; set; }
        /// <summary>
        /// MousePointer is an int with no check in this file that it matches a CursorTypeConstants
        /// value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(35)] public virtual extern int MousePointer { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(36)] public virtual extern int LocateTolerance { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(37)] public virtual extern string CustomCursorFilename { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(38)] public virtual extern bool PreserveMapScaleWhenResizing { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(40)] public virtual extern double Rotation { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(44)] public virtual extern string RenderObjectName { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(46)] public virtual extern bool SendMouseEventToOS { get; set; }
        
        /// <summary>
        /// PreserveSig keeps the declared signature, so the int result reaches the caller as
        /// written, marshaled as a 4-byte integer. Nothing in this file inspects it, and callers
        /// that need success or failure must read it. InternalCall marks the body as supplied by
        /// the runtime rather than by IL.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern int Fit();
        
        /// <summary>
        /// Two corner points, each with x, y and z, passed as six doubles in the order x1, y1, z1,
        /// x2, y2, z2. Swapping the order of parameters here or in _DMapview would silently pass
        /// coordinates into the wrong slots.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern int ZoomArea(
            double x1,
            double y1,
            double z1,
            double x2,
            double y2,
            double z2);
        
        /// <summary>
        /// The last argument is an optional VARIANT. Struct marshaling sends any object as a
        /// VARIANT, and callers can pass Type.Missing to leave it out. The first two flags are
        /// plain bools, marshaled by the default rules for dispatch calls.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern int Zoom(
            bool bZoomOut,
            bool bZoomOnCntrPoint,
            double zoomPointX,
            double zoomPointY,
            double zoomPointZ,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object bMoveToCenter);
        
        /// <summary>
        /// Shift as three doubles, one per axis.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern int Pan(
            double deltaX,
            double deltaY,
            double deltaZ);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern int Center(
            double x,
            double y,
            double z);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern int Rotate(
            double angle);
        
        /// <summary>
        /// All six arguments are in/out refs. Callers pass variables, and the control writes the
        /// range corners back into them. Because they are In as well, whatever the variables held
        /// beforehand is also sent.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual extern int GetRange(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double x1,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double y1,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double z1,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double x2,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double y2,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double z2);
        
        /// <summary>
        /// Converts an int window position to world coordinates. The three world values come back
        /// through the ref arguments, so callers must pass assignable variables.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual extern int WindowToWorld(
            int windowX,
            int windowY,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double worldX,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double worldY,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double worldZ);
        
        /// <summary>
        /// The reverse of WindowToWorld. It takes a world point and writes the integer window
        /// position into the two refs. No z comes back, so a round trip through both methods can
        /// change z.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern int WorldToWindow(
            double worldX,
            double worldY,
            double worldZ,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref int windowX,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref int windowY);
        
        /// <summary>
        /// Three in/out doubles that receive the view's translation and scaling. This member
        /// carries a TypeLibFunc flag that most members here lack.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(15)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        public virtual extern int GetViewMatrix(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double transX,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double transY,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double scaling);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern int PreviousView();
        
        /// <summary>
        /// bRedrawAll is an optional VARIANT. Leaving it out sends a missing marker, and the
        /// control decides the default.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        public virtual extern int Refresh(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object bRedrawAll);
        
        /// <summary>
        /// BeginDynamic and EndDynamic are separate calls with ids 24 and 25. Nothing in this file
        /// pairs them or tracks whether a begin is still open, so callers must keep them balanced.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(24)]
        public virtual extern int BeginDynamic();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern int EndDynamic();
        
        /// <summary>
        /// The parameter shares its name with the ZoomFactor property but is a separate optional
        /// VARIANT argument. It does not set the property.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(29)]
        public virtual extern int FitSelectedObjects(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object ZoomFactor);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(30)]
        public virtual extern int CenterSelectedObjects();
        
        /// <summary>
        /// nMsg and nMetaKeyFlag are plain ints with no named constants in this file. The world
        /// point follows as three doubles, and bMoveCursor is an optional VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(33)]
        public virtual extern int BroadcastWorldPoint(
            int nMsg,
            int nMetaKeyFlag,
            double worldX,
            double worldY,
            double worldZ,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object bMoveCursor);
        
        /// <summary>
        /// All six arguments are optional VARIANTs, so a caller can pass any subset and use
        /// Type.Missing for the rest. Argument order is positional, so a value placed in the wrong
        /// slot is sent to the wrong parameter.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(39)]
        public virtual extern int ExecutePrint(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object preferenceSet,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object scaleBar,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object northArrow,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object outFile,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object interruptDialog,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object legendView);
        
        /// <summary>
        /// Four corner points as twelve doubles in x, y, z order per corner. The corners are
        /// positional, and nothing in this file checks that they form a rectangle.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(41)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        public virtual extern int ZoomRectangle(
            double x1,
            double y1,
            double z1,
            double x2,
            double y2,
            double z2,
            double x3,
            double y3,
            double z3,
            double x4,
            double y4,
            double z4);
        
        /// <summary>
        /// Converts one distance value from window units to world units, returned through the ref
        /// double.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(42)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        public virtual extern int WindowDistanceToWorldDistance(
            double dWindowDistance,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double dWorldDistance);
        
        /// <summary>
        /// The inverse conversion, from a world distance to a window distance. Both directions
        /// return doubles, so no rounding happens on this side.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(43)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        public virtual extern int WorldDistanceToWindowDistance(
            double dWorldDistance,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double dWindowDistance);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(45)]
        public virtual extern int FitSelectedLegendEntries();

        /// <summary>
        /// Dispatch id -552 is the standard id for an about box. The method returns nothing, unlike
        /// the int-returning methods above.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        public virtual extern void AboutBox();
    }

    /// <summary>
    /// Named int values whose two groups overlap. The first three are one series (1 to 3), and the
    /// last two restart at 1. An int alone therefore cannot tell which group it came from.
    /// </summary>
    public abstract class MapSelectBehaviorConstants {

        /// <summary>
        /// The values rise from 1 with no zero entry, so 0 is not a named choice in this group.
        /// </summary>
        public const int gmwHighlightOnly = 1;

        public const int gmwHighlightAndCenter = 2;

        public const int gmwHighlightAndFit = 3;

        /// <summary>
        /// Same numeric value as gmwHighlightOnly. Passing one where the other is meant compiles
        /// and is indistinguishable at run time.
        /// </summary>
        public const int gmwAnyWindowActive = 1;

        public const int gmwThisWindowNotActive = 2;
    }


    /// <summary>
    /// Dispatch interface for the control. InterfaceType 2 is
    /// ComInterfaceType.InterfaceIsIDispatch, so every call goes through IDispatch by the DispId on
    /// each member, not by vtable slot. Member order here therefore does not matter, but the ids
    /// and parameter order do. GMMapViewClass implements it with matching ids.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(((short)(2)))]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4240)))]
    [global::System.Runtime.InteropServices.GuidAttribute("47E3FD0E-88A2-11CF-A17B-08003606E802")]
    public interface _DMapview {
        /// <summary>
        /// Properties come first and share DispIds with GMMapViewClass. Adding or changing one here
        /// needs the same change there, or calls through the interface and the class would differ.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)] double ZoomFactor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(2)] double DisplayScale { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(3)] global::PView.Legend Legend { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(4)] object Parent { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(5)] global::PCSS.CoordSystemsMgr CoordSystemsMgr { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(16)] object Dispatch { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(17)] global::PView.DisplayedObjects HighlightedObjects { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(18)] global::PView.DisplayedObjects MapViewSelectedObjects { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(20)] int HighlightColor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(21)] int SelectColor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(22)] int BackgroundColor { get; set; }
        /// <summary>
        /// As on the class, the window handle is a 32-bit int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(26)] int HWnd { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(27)] bool ConsumedEvent { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(28)] int SelectBehavior { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(31)] double SelectBehaviorZoomFactor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(32)] int SelectBehaviorConditions { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(34)] double DefaultZ { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(35)] int MousePointer { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(36)] int LocateTolerance { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(37)] string CustomCursorFilename { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(38)] bool PreserveMapScaleWhenResizing { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(40)] double Rotation { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(44)] string RenderObjectName { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(46)] bool SendMouseEventToOS { get; set; }
        /// <summary>
        /// Methods carry the same PreserveSig and I4 return marshaling as on the class. The int
        /// comes back unchanged and is not converted into an exception by the runtime.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        int Fit();
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        int ZoomArea(
            double x1,
            double y1,
            double z1,
            double x2,
            double y2,
            double z2);
        /// <summary>
        /// Same optional VARIANT last argument as on the class. Type.Missing leaves it out.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        int Zoom(
            bool bZoomOut,
            bool bZoomOnCntrPoint,
            double zoomPointX,
            double zoomPointY,
            double zoomPointZ,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object bMoveToCenter);
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        int Pan(
            double deltaX,
            double deltaY,
            double deltaZ);
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        int Center(
            double x,
            double y,
            double z);
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        int Rotate(
            double angle);
        /// <summary>
        /// In/out refs, as on the class: the control overwrites the six variables with the range
        /// corners.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        int GetRange(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double x1,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double y1,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double z1,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double x2,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double y2,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double z2);
        /// <summary>
        /// Window int coordinates in, world doubles out through refs.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        int WindowToWorld(
            int windowX,
            int windowY,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double worldX,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double worldY,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double worldZ);
        /// <summary>
        /// World doubles in, window ints out through refs. z is not returned.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        int WorldToWindow(
            double worldX,
            double worldY,
            double worldZ,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref int windowX,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref int windowY);
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(15)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        int GetViewMatrix(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double transX,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double transY,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double scaling);
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        int PreviousView();
        /// <summary>
        /// Optional VARIANT again. Omitting it sends a missing marker rather than false.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        int Refresh(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object bRedrawAll);
        /// <summary>
        /// Paired with EndDynamic at id 25. This interface enforces no order between them.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(24)]
        int BeginDynamic();
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        int EndDynamic();
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(29)]
        int FitSelectedObjects(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object ZoomFactor);
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(30)]
        int CenterSelectedObjects();
        /// <summary>
        /// Positional ints first, then a world point, then an optional VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(33)]
        int BroadcastWorldPoint(
            int nMsg,
            int nMetaKeyFlag,
            double worldX,
            double worldY,
            double worldZ,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object bMoveCursor);
        /// <summary>
        /// Six optional VARIANTs in fixed order, identical to the class member, so a call through
        /// either path sends the same arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(39)]
        int ExecutePrint(
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object preferenceSet,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object scaleBar,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object northArrow,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object outFile,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object interruptDialog,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OptionalAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object legendView);
        /// <summary>
        /// Twelve positional doubles, four corners of x, y and z each.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(41)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        int ZoomRectangle(
            double x1,
            double y1,
            double z1,
            double x2,
            double y2,
            double z2,
            double x3,
            double y3,
            double z3,
            double x4,
            double y4,
            double z4);
        /// <summary>
        /// One window distance in, one world distance out through the ref.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(42)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        int WindowDistanceToWorldDistance(
            double dWindowDistance,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double dWorldDistance);
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(43)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        int WorldDistanceToWindowDistance(
            double dWorldDistance,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double dWindowDistance);
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.I4)]
        [global::System.Runtime.InteropServices.DispIdAttribute(45)]
        int FitSelectedLegendEntries();
        /// <summary>
        /// Standard about-box dispatch id, the only negative id in the interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        void AboutBox();
    }

    /// <summary>
    /// Event interface the control calls on subscribers. Its Guid is the one
    /// _DMapviewEvents_EventProvider.Init passes to FindConnectionPoint, so the two must stay
    /// equal. InterfaceType 2 makes it a pure dispatch interface: the control invokes
    /// BeforeSetCursor by DispId 1 on each advised _DMapviewEvents_SinkHelper.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4240)))]
    [global::System.Runtime.InteropServices.GuidAttribute("47E3FD0F-88A2-11CF-A17B-08003606E802")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(((short)(2)))]
    public interface _DMapviewEvents {

        /// <summary>
        /// Single event method. The control supplies its proposed cursor and reads back
        /// plOutputCursor after the call, so a sink that leaves the ref untouched keeps the
        /// control's choice.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        void BeforeSetCursor(
            [global::System.Runtime.InteropServices.InAttribute()] int lInputCursor,
            [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref int plOutputCursor);
    }
}
