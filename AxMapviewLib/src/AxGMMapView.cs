/*
 * Wraps one ActiveX map-view control in a .NET control class, so forms code can read and write the
 * control's view settings, call its zoom, pan, coordinate-conversion and print operations, and
 * receive its BeforeSetCursor event. Each property and method first checks the ocx field, which
 * AttachInterfaces fills by casting the hosted object to the MapviewLib._DMapview interface, and
 * then forwards the call straight to that interface. Some methods have a short overload that
 * instead calls the interface through reflection and passes System.Reflection.Missing.Value for
 * the omitted trailing COM parameter. Events flow the other way: CreateSink connects an
 * AxGMMapViewEventMulticaster to the control's _DMapviewEvents source, and RaiseOnBeforeSetCursor
 * passes an event on to the handlers stored by the BeforeSetCursor accessors.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace AxMapviewLib {
    /// <summary>
    /// DefaultEvent names BeforeSetCursor as the designer's default event, and ClsidAttribute
    /// carries the same class id string that the constructor passes to the base, so the two values
    /// must be kept identical.
    /// </summary>
    [DefaultEvent("BeforeSetCursor")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{47e3fd0d-88a2-11cf-a17b-08003606e802}")]
    [DesignTimeVisible(true)]
    public class AxGMMapView : AxHostStandIn.AxHost {
        /// <summary>
        /// Typed view of the hosted COM object; it stays null until AttachInterfaces succeeds, and
        /// every public member checks it and throws InvalidActiveXStateException while it is null.
        /// </summary>
        private MapviewLib._DMapview ocx;
        /// <summary>
        /// Receives the COM events; created in CreateSink with a reference back to this control.
        /// </summary>
        private AxGMMapViewEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection made in CreateSink between ocx and the multicaster for the _DMapviewEvents
        /// interface; DetachSink calls Disconnect on it.
        /// </summary>
        private AxHostStandIn.AxHost.ConnectionPointCookie cookie;
        
        
        /// <summary>
        /// Backing delegate for the BeforeSetCursor event; it is null while no handler is attached,
        /// and RaiseOnBeforeSetCursor checks for that.
        /// </summary>
        private _DMapviewEvents_BeforeSetCursorEventHandler OnBeforeSetCursorEvent;
        
        /// <summary>
        /// Passes the control's class id to the base constructor; no COM call happens here, so ocx
        /// is still null when construction ends.
        /// </summary>
        public AxGMMapView() : 
                base("47e3fd0d-88a2-11cf-a17b-08003606e802") {
            // Hands the base a delegate bound to this instance's AboutBox, which itself needs ocx
            // to be set before it can run.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
        }
        
        /// <summary>
        /// DispId gives the COM dispatch id of the member, and Hidden stops the designer from
        /// writing this value into generated form code, so it is never set from serialized designer
        /// state.
        /// </summary>
        [DispId(1)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double ZoomFactor {
            get {
                // Guard shared by every member: with no attached interface there is nothing to
                // forward to, so the call fails with InvalidActiveXStateException, tagged with the
                // member name and whether it was a get, set or method call.
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomFactor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Passes the control's value through unchanged; no range check or conversion is
                // done on the .NET side, in either direction.
                return ocx.ZoomFactor;
            }
            set {
                if ((ocx == null)) {
                    // Same guard as the getter, but tagged PropertySet so the exception reports
                    // that a write was attempted.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomFactor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ZoomFactor = value;
            }
        }

        /// <summary>
        /// Same forwarding pattern as ZoomFactor; the double is handed to and taken from the
        /// control as is.
        /// </summary>
        [DispId(2)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double DisplayScale {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DisplayScale;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DisplayScale = value;
            }
        }

        /// <summary>
        /// Browsable(false) also hides this COM object-typed property from the property grid; get
        /// and set pass the PView.Legend reference to the control and back.
        /// </summary>
        [DispId(3)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        public virtual PView.Legend Legend {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Legend", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Legend;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Legend", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Legend = value;
            }
        }

        /// <summary>
        /// Exposed as CtlParent but forwarded to the interface member named Parent, so the .NET
        /// name and the COM name differ here.
        /// </summary>
        [DispId(4)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual object CtlParent {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlParent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Parent;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlParent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Parent = value;
            }
        }

        /// <summary>
        /// Object-typed property hidden from the property grid; the reference is passed through in
        /// both directions without checks.
        /// </summary>
        [DispId(5)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        public virtual PCSS.CoordSystemsMgr CoordSystemsMgr {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CoordSystemsMgr", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CoordSystemsMgr;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CoordSystemsMgr", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CoordSystemsMgr = value;
            }
        }

        /// <summary>
        /// Untyped object passed through to the control's Dispatch member in both directions.
        /// </summary>
        [DispId(16)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual object Dispatch {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Dispatch", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Dispatch;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Dispatch", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Dispatch = value;
            }
        }

        /// <summary>
        /// Same PView.DisplayedObjects type as MapViewSelectedObjects, but forwarded to a different
        /// interface member.
        /// </summary>
        [DispId(17)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        public virtual PView.DisplayedObjects HighlightedObjects {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HighlightedObjects", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.HighlightedObjects;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HighlightedObjects", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.HighlightedObjects = value;
            }
        }

        /// <summary>
        /// Read and written through the interface member of the same name; hidden from the property
        /// grid like the other object-typed properties.
        /// </summary>
        [DispId(18)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        public virtual PView.DisplayedObjects MapViewSelectedObjects {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MapViewSelectedObjects", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MapViewSelectedObjects;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MapViewSelectedObjects", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MapViewSelectedObjects = value;
            }
        }

        /// <summary>
        /// Plain int passed through; the wrapper does not convert it to or from a .NET color type.
        /// </summary>
        [DispId(20)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int HighlightColor {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HighlightColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.HighlightColor;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HighlightColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.HighlightColor = value;
            }
        }

        /// <summary>
        /// Same int pass-through as HighlightColor, forwarded to SelectColor.
        /// </summary>
        [DispId(21)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int SelectColor {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelectColor;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelectColor = value;
            }
        }

        /// <summary>
        /// Same int pass-through, forwarded to BackgroundColor.
        /// </summary>
        [DispId(22)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int BackgroundColor {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BackgroundColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BackgroundColor;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BackgroundColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BackgroundColor = value;
            }
        }

        /// <summary>
        /// ComAliasName records that the COM type is an alias of System.Int32, so the value crosses
        /// as a plain int; it is hidden from the property grid as well as from designer
        /// serialization.
        /// </summary>
        [DispId(26)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        [ComAliasName("System.Int32")]
        public virtual int HWnd {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.HWnd;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.HWnd = value;
            }
        }

        /// <summary>
        /// Boolean pass-through to the control's ConsumedEvent member, readable and writable from
        /// .NET code.
        /// </summary>
        [DispId(27)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ConsumedEvent {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConsumedEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ConsumedEvent;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConsumedEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ConsumedEvent = value;
            }
        }

        /// <summary>
        /// Int pass-through; no set of allowed values is defined or checked on this side.
        /// </summary>
        [DispId(28)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int SelectBehavior {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectBehavior", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelectBehavior;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectBehavior", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelectBehavior = value;
            }
        }

        /// <summary>
        /// Double pass-through to SelectBehaviorZoomFactor.
        /// </summary>
        [DispId(31)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double SelectBehaviorZoomFactor {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectBehaviorZoomFactor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelectBehaviorZoomFactor;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectBehaviorZoomFactor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelectBehaviorZoomFactor = value;
            }
        }

        /// <summary>
        /// Int pass-through to SelectBehaviorConditions; any int is forwarded unchecked.
        /// </summary>
        [DispId(32)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int SelectBehaviorConditions {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectBehaviorConditions", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelectBehaviorConditions;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectBehaviorConditions", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelectBehaviorConditions = value;
            }
        }

        /// <summary>
        /// Double pass-through to DefaultZ.
        /// </summary>
        [DispId(34)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double DefaultZ {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefaultZ", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DefaultZ;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefaultZ", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DefaultZ = value;
            }
        }

        /// <summary>
        /// Int pass-through; it is not mapped to a .NET Cursor.
        /// </summary>
        [DispId(35)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int MousePointer {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MousePointer;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// Int pass-through to LocateTolerance.
        /// </summary>
        [DispId(36)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int LocateTolerance {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LocateTolerance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.LocateTolerance;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LocateTolerance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.LocateTolerance = value;
            }
        }

        /// <summary>
        /// The file name string, including null or empty, is forwarded as is; the wrapper does not
        /// check that the file exists.
        /// </summary>
        [DispId(37)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string CustomCursorFilename {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CustomCursorFilename", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CustomCursorFilename;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CustomCursorFilename", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CustomCursorFilename = value;
            }
        }

        /// <summary>
        /// Boolean pass-through to PreserveMapScaleWhenResizing.
        /// </summary>
        [DispId(38)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool PreserveMapScaleWhenResizing {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreserveMapScaleWhenResizing", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PreserveMapScaleWhenResizing;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreserveMapScaleWhenResizing", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PreserveMapScaleWhenResizing = value;
            }
        }

        /// <summary>
        /// Double pass-through to Rotation; compare Rotate, which is a separate method call on the
        /// control.
        /// </summary>
        [DispId(40)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double Rotation {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Rotation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Rotation;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Rotation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Rotation = value;
            }
        }

        /// <summary>
        /// String pass-through to RenderObjectName.
        /// </summary>
        [DispId(44)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string RenderObjectName {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RenderObjectName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.RenderObjectName;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RenderObjectName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RenderObjectName = value;
            }
        }

        /// <summary>
        /// Boolean pass-through to SendMouseEventToOS.
        /// </summary>
        [DispId(46)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool SendMouseEventToOS {
            get {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendMouseEventToOS", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SendMouseEventToOS;
            }
            set {
                if ((ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendMouseEventToOS", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SendMouseEventToOS = value;
            }
        }
        
        /// <summary>
        /// Custom accessors store handlers in OnBeforeSetCursorEvent, the field
        /// RaiseOnBeforeSetCursor invokes.
        /// </summary>
        public event _DMapviewEvents_BeforeSetCursorEventHandler BeforeSetCursor {
            // Synchronized makes the accessor take a lock on this instance, so concurrent add and
            // remove calls do not lose one another's updates to the field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // Combine with a null field returns just the new handler, so the first
                // subscription needs no special case.
                OnBeforeSetCursorEvent = ((_DMapviewEvents_BeforeSetCursorEventHandler)(System.Delegate.Combine(OnBeforeSetCursorEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // Removing a handler that is not attached leaves the list unchanged; removing the
                // last one sets the field back to null.
                OnBeforeSetCursorEvent = ((_DMapviewEvents_BeforeSetCursorEventHandler)(System.Delegate.Remove(OnBeforeSetCursorEvent, value)));
            }
        }
        
        /// <summary>
        /// Short overload that leaves out bMoveCursor; it calls the interface method by reflection
        /// so that the sixth COM parameter can be passed as Missing.Value, which marks an optional
        /// COM argument as omitted.
        /// </summary>
        public virtual int BroadcastWorldPoint(int nMsg, int nMetaKeyFlag, double worldX, double worldY, double worldZ) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BroadcastWorldPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Holds one slot for each of the six interface parameters; for example,
            // BroadcastWorldPoint(1, 0, 10.0, 20.0, 0.0) builds {1, 0, 10.0, 20.0, 0.0,
            // Missing.Value}, with the values boxed.
            object[] paramsArray = new object[] {
                    nMsg,
                    nMetaKeyFlag,
                    worldX,
                    worldY,
                    worldZ,
                    System.Reflection.Missing.Value};
            System.Type targetType = typeof(MapviewLib._DMapview);
            // Looks the method up by name on the interface type; Invoke then passes the array as
            // the argument list.
            System.Reflection.MethodInfo methodInfo = targetType.GetMethod("BroadcastWorldPoint");
            // An exception thrown by the control reaches the caller wrapped in
            // TargetInvocationException, and the boxed result must be an int for the cast to
            // succeed.
            int returnVal = ((int)(methodInfo.Invoke(ocx, paramsArray)));
            return returnVal;
        }
        
        /// <summary>
        /// Full overload: all six arguments, including the object-typed bMoveCursor, go to the
        /// interface directly, with no reflection.
        /// </summary>
        public virtual int BroadcastWorldPoint(int nMsg, int nMetaKeyFlag, double worldX, double worldY, double worldZ, object bMoveCursor) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BroadcastWorldPoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.BroadcastWorldPoint(nMsg, nMetaKeyFlag, worldX, worldY, worldZ, bMoveCursor);
            return returnVal;
        }
        
        /// <summary>
        /// No-argument overload: all six optional print arguments are sent as Missing.Value, so the
        /// control receives them as omitted rather than as null values.
        /// </summary>
        public virtual int ExecutePrint() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExecutePrint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object[] paramsArray = new object[] {
                    System.Reflection.Missing.Value,
                    System.Reflection.Missing.Value,
                    System.Reflection.Missing.Value,
                    System.Reflection.Missing.Value,
                    System.Reflection.Missing.Value,
                    System.Reflection.Missing.Value};
            System.Type targetType = typeof(MapviewLib._DMapview);
            System.Reflection.MethodInfo methodInfo = targetType.GetMethod("ExecutePrint");
            int returnVal = ((int)(methodInfo.Invoke(ocx, paramsArray)));
            return returnVal;
        }
        
        /// <summary>
        /// Full overload: the six object arguments are forwarded unchanged, so a caller can pass
        /// Missing.Value in any single slot to omit only that argument.
        /// </summary>
        public virtual int ExecutePrint(object preferenceSet, object scaleBar, object northArrow, object outFile, object interruptDialog, object legendView) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExecutePrint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.ExecutePrint(preferenceSet, scaleBar, northArrow, outFile, interruptDialog, legendView);
            return returnVal;
        }
        
        /// <summary>
        /// Forwards four x, y, z points in the order given; the wrapper does not check that they
        /// form a rectangle.
        /// </summary>
        public virtual int ZoomRectangle(double x1, double y1, double z1, double x2, double y2, double z2, double x3, double y3, double z3, double x4, double y4, double z4) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomRectangle", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.ZoomRectangle(x1, y1, z1, x2, y2, z2, x3, y3, z3, x4, y4, z4);
            return returnVal;
        }
        
        /// <summary>
        /// dWorldDistance is passed by reference, so the caller's variable holds whatever the
        /// control writes back; the int result is returned as the control gives it.
        /// </summary>
        public virtual int WindowDistanceToWorldDistance(double dWindowDistance, ref double dWorldDistance) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WindowDistanceToWorldDistance", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.WindowDistanceToWorldDistance(dWindowDistance, ref dWorldDistance);
            return returnVal;
        }
        
        /// <summary>
        /// Reverse of WindowDistanceToWorldDistance: the window distance comes back through the ref
        /// parameter.
        /// </summary>
        public virtual int WorldDistanceToWindowDistance(double dWorldDistance, ref double dWindowDistance) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WorldDistanceToWindowDistance", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.WorldDistanceToWindowDistance(dWorldDistance, ref dWindowDistance);
            return returnVal;
        }
        
        /// <summary>
        /// Direct call with no arguments; the control's int result is returned as is.
        /// </summary>
        public virtual int FitSelectedLegendEntries() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FitSelectedLegendEntries", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.FitSelectedLegendEntries();
            return returnVal;
        }
        
        /// <summary>
        /// Also the delegate registered in the constructor; it throws like the other members if the
        /// interface is not yet attached.
        /// </summary>
        public virtual void AboutBox() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }
        
        /// <summary>
        /// Direct call; the int result comes from the control.
        /// </summary>
        public virtual int Fit() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Fit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.Fit();
            return returnVal;
        }
        
        /// <summary>
        /// Forwards two x, y, z corner points; the order of the coordinates is passed through
        /// unchanged.
        /// </summary>
        public virtual int ZoomArea(double x1, double y1, double z1, double x2, double y2, double z2) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomArea", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.ZoomArea(x1, y1, z1, x2, y2, z2);
            return returnVal;
        }
        
        /// <summary>
        /// Short overload without bMoveToCenter; it uses the same reflection route as the short
        /// BroadcastWorldPoint, with Missing.Value in the sixth slot.
        /// </summary>
        public virtual int Zoom(bool bZoomOut, bool bZoomOnCntrPoint, double zoomPointX, double zoomPointY, double zoomPointZ) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Zoom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object[] paramsArray = new object[] {
                    bZoomOut,
                    bZoomOnCntrPoint,
                    zoomPointX,
                    zoomPointY,
                    zoomPointZ,
                    System.Reflection.Missing.Value};
            System.Type targetType = typeof(MapviewLib._DMapview);
            System.Reflection.MethodInfo methodInfo = targetType.GetMethod("Zoom");
            int returnVal = ((int)(methodInfo.Invoke(ocx, paramsArray)));
            return returnVal;
        }
        
        /// <summary>
        /// Full overload: bMoveToCenter is object-typed, so the caller may pass a bool or
        /// Missing.Value.
        /// </summary>
        public virtual int Zoom(bool bZoomOut, bool bZoomOnCntrPoint, double zoomPointX, double zoomPointY, double zoomPointZ, object bMoveToCenter) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Zoom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.Zoom(bZoomOut, bZoomOnCntrPoint, zoomPointX, zoomPointY, zoomPointZ, bMoveToCenter);
            return returnVal;
        }
        
        /// <summary>
        /// Forwards the three offsets; a zero offset on every axis is still sent to the control.
        /// </summary>
        public virtual int Pan(double deltaX, double deltaY, double deltaZ) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Pan", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.Pan(deltaX, deltaY, deltaZ);
            return returnVal;
        }
        
        /// <summary>
        /// Forwards the x, y, z point to the control's Center.
        /// </summary>
        public virtual int Center(double x, double y, double z) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Center", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.Center(x, y, z);
            return returnVal;
        }
        
        /// <summary>
        /// Forwards the angle as is; no unit conversion happens here.
        /// </summary>
        public virtual int Rotate(double angle) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Rotate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.Rotate(angle);
            return returnVal;
        }
        
        /// <summary>
        /// All six coordinates are ref parameters; the control writes the two corner points of its
        /// range into the caller's variables.
        /// </summary>
        public virtual int GetRange(ref double x1, ref double y1, ref double z1, ref double x2, ref double y2, ref double z2) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRange", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.GetRange(ref x1, ref y1, ref z1, ref x2, ref y2, ref z2);
            return returnVal;
        }
        
        /// <summary>
        /// Converts integer window coordinates; the three world coordinates come back through the
        /// ref parameters.
        /// </summary>
        public virtual int WindowToWorld(int windowX, int windowY, ref double worldX, ref double worldY, ref double worldZ) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WindowToWorld", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.WindowToWorld(windowX, windowY, ref worldX, ref worldY, ref worldZ);
            return returnVal;
        }
        
        /// <summary>
        /// Inverse of WindowToWorld: three world doubles in, two integer window coordinates out
        /// through the ref parameters.
        /// </summary>
        public virtual int WorldToWindow(double worldX, double worldY, double worldZ, ref int windowX, ref int windowY) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WorldToWindow", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.WorldToWindow(worldX, worldY, worldZ, ref windowX, ref windowY);
            return returnVal;
        }
        
        /// <summary>
        /// The translation and scaling values are returned through the ref parameters, and the
        /// method result is the control's int status.
        /// </summary>
        public virtual int GetViewMatrix(ref double transX, ref double transY, ref double scaling) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetViewMatrix", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.GetViewMatrix(ref transX, ref transY, ref scaling);
            return returnVal;
        }
        
        /// <summary>
        /// Direct call with no arguments; the wrapper keeps no view history of its own.
        /// </summary>
        public virtual int PreviousView() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreviousView", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.PreviousView();
            return returnVal;
        }
        
        /// <summary>
        /// Short overload that omits bRedrawAll, sending a one-element array whose only entry is
        /// Missing.Value through reflection.
        /// </summary>
        public virtual int Refresh() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Refresh", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object[] paramsArray = new object[] {
                    System.Reflection.Missing.Value};
            System.Type targetType = typeof(MapviewLib._DMapview);
            System.Reflection.MethodInfo methodInfo = targetType.GetMethod("Refresh");
            int returnVal = ((int)(methodInfo.Invoke(ocx, paramsArray)));
            return returnVal;
        }
        
        /// <summary>
        /// Full overload: bRedrawAll is forwarded as an object, so a bool or Missing.Value may be
        /// passed.
        /// </summary>
        public virtual int Refresh(object bRedrawAll) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Refresh", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.Refresh(bRedrawAll);
            return returnVal;
        }
        
        /// <summary>
        /// Direct call; the wrapper does not track or enforce pairing with EndDynamic.
        /// </summary>
        public virtual int BeginDynamic() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginDynamic", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.BeginDynamic();
            return returnVal;
        }
        
        /// <summary>
        /// Direct call; it is forwarded even if BeginDynamic was never called.
        /// </summary>
        public virtual int EndDynamic() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndDynamic", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.EndDynamic();
            return returnVal;
        }
        
        /// <summary>
        /// Short overload that omits zoomFactor, passing Missing.Value through reflection like
        /// Refresh.
        /// </summary>
        public virtual int FitSelectedObjects() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FitSelectedObjects", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object[] paramsArray = new object[] {
                    System.Reflection.Missing.Value};
            System.Type targetType = typeof(MapviewLib._DMapview);
            System.Reflection.MethodInfo methodInfo = targetType.GetMethod("FitSelectedObjects");
            int returnVal = ((int)(methodInfo.Invoke(ocx, paramsArray)));
            return returnVal;
        }
        
        /// <summary>
        /// Full overload: zoomFactor is object-typed and forwarded unchanged.
        /// </summary>
        public virtual int FitSelectedObjects(object zoomFactor) {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FitSelectedObjects", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.FitSelectedObjects(zoomFactor);
            return returnVal;
        }
        
        /// <summary>
        /// Direct call with no arguments; the int result comes from the control.
        /// </summary>
        public virtual int CenterSelectedObjects() {
            if ((ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CenterSelectedObjects", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnVal = ocx.CenterSelectedObjects();
            return returnVal;
        }
        
        /// <summary>
        /// Uses ocx, so it only connects to a real object after AttachInterfaces has set the field;
        /// any failure is swallowed, leaving the control without event delivery instead of
        /// throwing.
        /// </summary>
        protected override void CreateSink() {
            try {
                // The multicaster gets this control so that incoming COM events can be routed back
                // to it.
                this.eventMulticaster = new AxGMMapViewEventMulticaster(this);
                // If this constructor throws, cookie keeps its earlier value, which is null if no
                // connection was ever made.
                this.cookie = new AxHostStandIn.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MapviewLib._DMapviewEvents));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// A null cookie, from a CreateSink that failed or never ran, makes Disconnect throw; the
        /// catch absorbs that, along with any COM error.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Sets the field that every public member depends on; if GetOcx returns an object that
        /// does not implement MapviewLib._DMapview, the cast throws, the catch swallows it, and ocx
        /// stays null, so later calls throw InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((MapviewLib._DMapview)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }

        /// <summary>
        /// Internal entry point for firing BeforeSetCursor with the given sender and event object;
        /// it is visible only inside this assembly.
        /// </summary>
        internal void RaiseOnBeforeSetCursor(object sender, _DMapviewEvents_BeforeSetCursorEvent e)
        {
            // With no subscribers the field is null and the event is dropped without error.
            if ((OnBeforeSetCursorEvent != null))
            {
                // Handlers run in the order they were added, on the calling thread, and an
                // exception from one stops the rest.
                OnBeforeSetCursorEvent(sender, e);
            }
        }
    }
}
