/*
 * Wraps a COM control in a Windows Forms host class so .NET code can call its methods and
 * subscribe to its events. AxEventControl keeps a typed interface to the control in ocx, which
 * AttachInterfaces sets, and each forwarding method and property checks that ocx is non-null
 * before calling through. CreateSink needs ocx already set; it registers an
 * AxEventControlEventMulticaster as the control's event sink. That sink calls the internal Raise
 * methods here, which invoke the handlers stored behind the public events, and DetachSink breaks
 * the connection again. The delegates and plain argument classes carry each event's values from
 * the sink to the handlers unchanged.
 */
namespace AxGMEventControlLib {
    using System.Runtime.InteropServices;
    using System;
    using System.Windows.Forms;
    using System.ComponentModel;
    
    
    /// <summary>
    /// Each delegate pairs a sender, which the sink sets to the AxEventControl, with one argument
    /// class below. ComVisible(true) exposes the delegate type to COM. Changing a signature means
    /// changing the matching event, Raise method and sink callback together.
    /// </summary>
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_LostFocusEventHandler(object sender, _DGMEventControlEvents_LostFocusEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_GainedFocusEventHandler(object sender, _DGMEventControlEvents_GainedFocusEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_OnSizeEventHandler(object sender, _DGMEventControlEvents_OnSizeEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_MoveEventHandler(object sender, _DGMEventControlEvents_MoveEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_DestroyEventHandler(object sender, _DGMEventControlEvents_DestroyEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_DblClickEventHandler(object sender, _DGMEventControlEvents_DblClickEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_MouseUpEventHandler(object sender, _DGMEventControlEvents_MouseUpEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_ClickEventHandler(object sender, _DGMEventControlEvents_ClickEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_MouseMoveEventHandler(object sender, _DGMEventControlEvents_MouseMoveEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_MouseDownEventHandler(object sender, _DGMEventControlEvents_MouseDownEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_KeyUpEventHandler(object sender, _DGMEventControlEvents_KeyUpEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_KeyPressEventHandler(object sender, _DGMEventControlEvents_KeyPressEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_KeyDownEventHandler(object sender, _DGMEventControlEvents_KeyDownEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_CloseEventHandler(object sender, _DGMEventControlEvents_CloseEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_WheelRotateEventHandler(object sender, _DGMEventControlEvents_WheelRotateEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_ActivateEventHandler(object sender, _DGMEventControlEvents_ActivateEvent e);
    
    [ComVisibleAttribute(true)]
    public delegate void _DGMEventControlEvents_DeactivateEventHandler(object sender, _DGMEventControlEvents_DeactivateEvent e);
    
    /// <summary>
    /// DesignTimeVisible lets the designer show the control, and DefaultEvent makes LostFocusEvent
    /// the event the designer wires on double-click. ClsidAttribute carries the same class id
    /// string the constructor passes to the base, so the two strings must stay identical.
    /// </summary>
    [DesignTimeVisibleAttribute(true)]
    [DefaultEvent("LostFocusEvent")]
    [ClsidAttribute("{2635e9fc-96c9-11cf-8638-08003601b01f}")]
    public class AxEventControl : AxHostStandIn.AxHost {
        
        // making sure the object is inited with the correct clsid
        public AxEventControl() : 
        base("2635e9fc-96c9-11cf-8638-08003601b01f") {
            // Registers AboutBox with the base through SetAboutBoxDelegate; because AboutBox
            // throws while ocx is null, the about box works only after the control's interfaces
            // are attached.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        /// <summary>
        /// Typed view of the running control, filled by AttachInterfaces. It stays null before that
        /// runs or if the cast there fails, and while it is null each forwarding member below
        /// throws InvalidActiveXStateException instead of calling through.
        /// </summary>
        private GMEventControlLib._DGMEventControl ocx;
        
        /// <summary>
        /// Sink object created in CreateSink; it holds a back-reference to this control and is the
        /// object the connection point calls into.
        /// </summary>
        private AxEventControlEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Connection returned when the sink is registered, which DetachSink disconnects. If
        /// CreateSink failed or never ran it is null, and the exception Disconnect then raises is
        /// caught and ignored in DetachSink.
        /// </summary>
        private ConnectionPointCookie cookie;
        
        /// <summary>
        /// DispId(1) ties the property to dispatch member 1 of the control's interface. Hidden
        /// stops the designer from persisting a value for it in serialized form code.
        /// </summary>
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int HesitationTime {
            get {
                // The getter and setter each name the member and the access kind in the exception,
                // so the error shows which access came before the control was ready.
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HesitationTime", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HesitationTime;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("HesitationTime", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value is passed unchanged; this wrapper performs no range check of its own.
                this.ocx.HesitationTime = value;
            }
        }
        
                /// <summary>
                /// Each event keeps its handlers in a private delegate field: the event's add and
                /// remove accessors combine into or remove from it, and its Raise method reads it.
                /// </summary>
                private _DGMEventControlEvents_LostFocusEventHandler _DGMEventControlEvents_LostFocusEvent;

                /// <summary>
                /// The public name LostFocusEvent differs from the sink callback LostFocus and from
                /// the Raise method RaiseOnLostFocusEvent. Only this class's code ties the three
                /// together, so renaming one means updating the others by hand.
                /// </summary>
                public event _DGMEventControlEvents_LostFocusEventHandler LostFocusEvent {
                    // MethodImplOptions.Synchronized locks on this instance for the accessor, so
                    // concurrent subscribe and unsubscribe calls cannot lose a handler; the Raise
                    // methods read the field without taking that lock.
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_LostFocusEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        // Removing a handler that was never added leaves the list unchanged.
                        // Removing the last one sets the field back to null, which the Raise
                        // method treats as no subscribers.
                        _DGMEventControlEvents_LostFocusEvent -= value;
                    }
                }

                private _DGMEventControlEvents_GainedFocusEventHandler _DGMEventControlEvents_GainedFocusEvent;

                /// <summary>
                /// Exposed as GainedFocus, without the Event suffix that LostFocusEvent carries;
                /// the sink's GainedFocus callback reaches it through RaiseOnGainedFocus.
                /// </summary>
                public event _DGMEventControlEvents_GainedFocusEventHandler GainedFocus {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_GainedFocusEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_GainedFocusEvent -= value;
                    }
                }

                private _DGMEventControlEvents_OnSizeEventHandler _DGMEventControlEvents_OnSizeEvent;

                /// <summary>
                /// Fired from the sink's OnSize callback through RaiseOnOnSize; handlers receive a
                /// window handle and the two size changes as ints.
                /// </summary>
                public event _DGMEventControlEvents_OnSizeEventHandler OnSize {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_OnSizeEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_OnSizeEvent -= value;
                    }
                }

                private _DGMEventControlEvents_MoveEventHandler _DGMEventControlEvents_MoveEvent;

                /// <summary>
                /// Raised from the sink's Move callback through RaiseOnMoveEvent with the handle
                /// and three int window coordinates.
                /// </summary>
                public event _DGMEventControlEvents_MoveEventHandler MoveEvent {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_MoveEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_MoveEvent -= value;
                    }
                }

                private _DGMEventControlEvents_DestroyEventHandler _DGMEventControlEvents_DestroyEvent;

                /// <summary>
                /// Destroy and Close each receive only a window handle, but they come from separate
                /// sink callbacks and Raise methods, so subscribing to one does not deliver the
                /// other.
                /// </summary>
                public event _DGMEventControlEvents_DestroyEventHandler Destroy {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_DestroyEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_DestroyEvent -= value;
                    }
                }

                private _DGMEventControlEvents_DblClickEventHandler _DGMEventControlEvents_DblClickEvent;

                /// <summary>
                /// DblClick and the four mouse events carry the same nine values, but each has its
                /// own argument class and delegate type, so a handler written for one cannot be
                /// attached to another.
                /// </summary>
                public event _DGMEventControlEvents_DblClickEventHandler DblClick {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_DblClickEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_DblClickEvent -= value;
                    }
                }

                private _DGMEventControlEvents_MouseUpEventHandler _DGMEventControlEvents_MouseUpEvent;

                public event _DGMEventControlEvents_MouseUpEventHandler MouseUpEvent {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_MouseUpEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_MouseUpEvent -= value;
                    }
                }

                private _DGMEventControlEvents_ClickEventHandler _DGMEventControlEvents_ClickEvent;

                public event _DGMEventControlEvents_ClickEventHandler ClickEvent {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_ClickEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_ClickEvent -= value;
                    }
                }

                private _DGMEventControlEvents_MouseMoveEventHandler _DGMEventControlEvents_MouseMoveEvent;

                /// <summary>
                /// Mouse-move handlers run synchronously inside the sink callback for each move the
                /// control reports, so slow work here holds up the control's callback until it
                /// finishes.
                /// </summary>
                public event _DGMEventControlEvents_MouseMoveEventHandler MouseMoveEvent {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_MouseMoveEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_MouseMoveEvent -= value;
                    }
                }

                private _DGMEventControlEvents_MouseDownEventHandler _DGMEventControlEvents_MouseDownEvent;

                public event _DGMEventControlEvents_MouseDownEventHandler MouseDownEvent {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_MouseDownEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_MouseDownEvent -= value;
                    }
                }

                private _DGMEventControlEvents_KeyUpEventHandler _DGMEventControlEvents_KeyUpEvent;

                /// <summary>
                /// Key events carry the view object plus ints; KeyUpEvent and KeyDownEvent include
                /// shiftState, KeyPressEvent does not.
                /// </summary>
                public event _DGMEventControlEvents_KeyUpEventHandler KeyUpEvent {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_KeyUpEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_KeyUpEvent -= value;
                    }
                }

                private _DGMEventControlEvents_KeyPressEventHandler _DGMEventControlEvents_KeyPressEvent;

                public event _DGMEventControlEvents_KeyPressEventHandler KeyPressEvent {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_KeyPressEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_KeyPressEvent -= value;
                    }
                }

                private _DGMEventControlEvents_KeyDownEventHandler _DGMEventControlEvents_KeyDownEvent;

                public event _DGMEventControlEvents_KeyDownEventHandler KeyDownEvent {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_KeyDownEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_KeyDownEvent -= value;
                    }
                }

                private _DGMEventControlEvents_CloseEventHandler _DGMEventControlEvents_CloseEvent;

                public event _DGMEventControlEvents_CloseEventHandler Close {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_CloseEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_CloseEvent -= value;
                    }
                }

                private _DGMEventControlEvents_WheelRotateEventHandler _DGMEventControlEvents_WheelRotateEvent;

                /// <summary>
                /// WheelRotate handlers get key and rotationDelta instead of button and key,
                /// through the WheelRotateEvent argument class.
                /// </summary>
                public event _DGMEventControlEvents_WheelRotateEventHandler WheelRotate {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_WheelRotateEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_WheelRotateEvent -= value;
                    }
                }

                private _DGMEventControlEvents_ActivateEventHandler _DGMEventControlEvents_ActivateEvent;

                /// <summary>
                /// Activate carries fromClick and minimized; Deactivate below carries only
                /// minimized.
                /// </summary>
                public event _DGMEventControlEvents_ActivateEventHandler Activate {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_ActivateEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_ActivateEvent -= value;
                    }
                }

                private _DGMEventControlEvents_DeactivateEventHandler _DGMEventControlEvents_DeactivateEvent;

                public event _DGMEventControlEvents_DeactivateEventHandler Deactivate {
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    add {
                        _DGMEventControlEvents_DeactivateEvent += value;
                    }
                    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                    remove {
                        _DGMEventControlEvents_DeactivateEvent -= value;
                    }
                }
        
        /// <summary>
        /// Passes the view to the control and returns its int result unchanged; this wrapper gives
        /// the number no meaning of its own.
        /// </summary>
        public virtual int RemoveMapView(MapviewLib.GMMapView mapviewDispatch) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("RemoveMapView", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx.RemoveMapView(mapviewDispatch);
            return _retval;
        }
        
        /// <summary>
        /// Hands a new view and an event server object to the control as-is and returns the
        /// control's int result without interpretation.
        /// </summary>
        public virtual int AddMapView(MapviewLib.GMMapView newMapviewDispatch, object eventServer) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AddMapView", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx.AddMapView(newMapviewDispatch, eventServer);
            return _retval;
        }
        
        /// <summary>
        /// The underscore methods pass their arguments, in the same order, to the same-named
        /// control methods and return the control's int. Nothing in this class raises any of its
        /// events from these calls.
        /// </summary>
        public virtual int _Mouse(object pView, bool inGraphicView, int actionButtonKey, double deviceX, double deviceY, double deviceZ, double worldX, double worldY, double worldZ) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_Mouse", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._Mouse(pView, inGraphicView, actionButtonKey, deviceX, deviceY, deviceZ, worldX, worldY, worldZ);
            return _retval;
        }
        
        /// <summary>
        /// action, keyCode and shiftState are raw ints; this wrapper defines no constants for them
        /// and passes them unchanged.
        /// </summary>
        public virtual int _Keyboard(object pView, int action, int keyCode, int shiftState) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_Keyboard", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._Keyboard(pView, action, keyCode, shiftState);
            return _retval;
        }
        
        /// <summary>
        /// _LostFocus and _GainedFocus take the view as a plain object, unlike AddMapView and
        /// RemoveMapView, which take the typed MapviewLib.GMMapView.
        /// </summary>
        public virtual int _LostFocus(object previousViewPointer) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_LostFocus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._LostFocus(previousViewPointer);
            return _retval;
        }
        
        public virtual int _GainedFocus(object newViewPointer) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_GainedFocus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._GainedFocus(newViewPointer);
            return _retval;
        }
        
        /// <summary>
        /// Handle and size changes pass through as ints with no validation.
        /// </summary>
        public virtual int _OnSize(int handleToWindow, int changeInX, int changeInY) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_OnSize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._OnSize(handleToWindow, changeInX, changeInY);
            return _retval;
        }
        
        public virtual int _Move(int handleToWindow, int windowX, int windowY, int windowZ) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_Move", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._Move(handleToWindow, windowX, windowY, windowZ);
            return _retval;
        }
        
        public virtual int _Close(int handleToWindow) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_Close", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._Close(handleToWindow);
            return _retval;
        }
        
        public virtual int _Destroy(int handleToWindow) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_Destroy", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._Destroy(handleToWindow);
            return _retval;
        }
        
        /// <summary>
        /// Argument order matches the WheelRotate event's fields: key, rotationDelta, then the
        /// device triple and the world triple.
        /// </summary>
        public virtual int _WheelRotate(object pView, int key, int rotationDelta, double deviceX, double deviceY, double deviceZ, double worldX, double worldY, double worldZ) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_WheelRotate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._WheelRotate(pView, key, rotationDelta, deviceX, deviceY, deviceZ, worldX, worldY, worldZ);
            return _retval;
        }
        
        public virtual int _Activate(object pView, bool fromClick, bool minimized) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_Activate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._Activate(pView, fromClick, minimized);
            return _retval;
        }
        
        public virtual int _Deactivate(object pView, bool minimized) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("_Deactivate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int _retval = this.ocx._Deactivate(pView, minimized);
            return _retval;
        }
        
        /// <summary>
        /// Runs when called directly or through the delegate registered in the constructor; it
        /// throws rather than doing nothing when ocx is null.
        /// </summary>
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        /// <summary>Create the sink helper to manage and fire events</summary>
        protected override void CreateSink() {
            // The sink gets this control as parent and is then registered on ocx for the
            // _DGMEventControlEvents interface. ocx must already be set by AttachInterfaces,
            // because the cookie is created against it. Any exception is caught and discarded, so
            // a failed registration is not reported and no .NET event fires.
            try {
                this.eventMulticaster = new AxEventControlEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(GMEventControlLib._DGMEventControlEvents));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>Detaches events</summary>
        protected override void DetachSink() {
            try {
                // Disconnect ends the registration made in CreateSink; exceptions, including the
                // one from a null cookie after a failed CreateSink, are swallowed so teardown
                // continues.
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>Called when the properties of the Ocx are set</summary>
        protected override void AttachInterfaces() {
            try {
                // The base's GetOcx result is cast to the control's interface. If the cast throws,
                // the exception is discarded and ocx keeps its previous value, so the forwarding
                // members keep throwing InvalidActiveXStateException while it is null.
                this.ocx = ((GMEventControlLib._DGMEventControl)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Each Raise method is internal and called by the sink with the control as sender. With no
        /// subscribers the field is null and the event is dropped; otherwise the handlers run in
        /// subscription order on the calling thread.
        /// </summary>
        internal void RaiseOnLostFocusEvent(object sender, _DGMEventControlEvents_LostFocusEvent e) {
            if ((_DGMEventControlEvents_LostFocusEvent != null)) {
                _DGMEventControlEvents_LostFocusEvent(sender, e);
            }
        }
        
        /// <summary>
        /// All handlers receive the same args instance in turn, so a change one handler makes to
        /// its public fields is seen by the handlers after it.
        /// </summary>
        internal void RaiseOnGainedFocus(object sender, _DGMEventControlEvents_GainedFocusEvent e) {
            if ((_DGMEventControlEvents_GainedFocusEvent != null)) {
                _DGMEventControlEvents_GainedFocusEvent(sender, e);
            }
        }
        
        /// <summary>
        /// The name is the Raise prefix followed by the event name OnSize; the sink's OnSize
        /// callback is its caller.
        /// </summary>
        internal void RaiseOnOnSize(object sender, _DGMEventControlEvents_OnSizeEvent e) {
            if ((_DGMEventControlEvents_OnSizeEvent != null)) {
                _DGMEventControlEvents_OnSizeEvent(sender, e);
            }
        }
        
        internal void RaiseOnMoveEvent(object sender, _DGMEventControlEvents_MoveEvent e) {
            if ((_DGMEventControlEvents_MoveEvent != null)) {
                _DGMEventControlEvents_MoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnDestroy(object sender, _DGMEventControlEvents_DestroyEvent e) {
            if ((_DGMEventControlEvents_DestroyEvent != null)) {
                _DGMEventControlEvents_DestroyEvent(sender, e);
            }
        }
        
        internal void RaiseOnDblClick(object sender, _DGMEventControlEvents_DblClickEvent e) {
            if ((_DGMEventControlEvents_DblClickEvent != null)) {
                _DGMEventControlEvents_DblClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseUpEvent(object sender, _DGMEventControlEvents_MouseUpEvent e) {
            if ((_DGMEventControlEvents_MouseUpEvent != null)) {
                _DGMEventControlEvents_MouseUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnClickEvent(object sender, _DGMEventControlEvents_ClickEvent e) {
            if ((_DGMEventControlEvents_ClickEvent != null)) {
                _DGMEventControlEvents_ClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseMoveEvent(object sender, _DGMEventControlEvents_MouseMoveEvent e) {
            if ((_DGMEventControlEvents_MouseMoveEvent != null)) {
                _DGMEventControlEvents_MouseMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseDownEvent(object sender, _DGMEventControlEvents_MouseDownEvent e) {
            if ((_DGMEventControlEvents_MouseDownEvent != null)) {
                _DGMEventControlEvents_MouseDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyUpEvent(object sender, _DGMEventControlEvents_KeyUpEvent e) {
            if ((_DGMEventControlEvents_KeyUpEvent != null)) {
                _DGMEventControlEvents_KeyUpEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyPressEvent(object sender, _DGMEventControlEvents_KeyPressEvent e) {
            if ((_DGMEventControlEvents_KeyPressEvent != null)) {
                _DGMEventControlEvents_KeyPressEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyDownEvent(object sender, _DGMEventControlEvents_KeyDownEvent e) {
            if ((_DGMEventControlEvents_KeyDownEvent != null)) {
                _DGMEventControlEvents_KeyDownEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Only the sink's Close callback leads here, independent of Destroy, even though both
        /// carry just a window handle.
        /// </summary>
        internal void RaiseOnClose(object sender, _DGMEventControlEvents_CloseEvent e) {
            if ((_DGMEventControlEvents_CloseEvent != null)) {
                _DGMEventControlEvents_CloseEvent(sender, e);
            }
        }
        
        internal void RaiseOnWheelRotate(object sender, _DGMEventControlEvents_WheelRotateEvent e) {
            if ((_DGMEventControlEvents_WheelRotateEvent != null)) {
                _DGMEventControlEvents_WheelRotateEvent(sender, e);
            }
        }
        
        internal void RaiseOnActivate(object sender, _DGMEventControlEvents_ActivateEvent e) {
            if ((_DGMEventControlEvents_ActivateEvent != null)) {
                _DGMEventControlEvents_ActivateEvent(sender, e);
            }
        }
        
        internal void RaiseOnDeactivate(object sender, _DGMEventControlEvents_DeactivateEvent e) {
            if ((_DGMEventControlEvents_DeactivateEvent != null)) {
                _DGMEventControlEvents_DeactivateEvent(sender, e);
            }
        }
    }
    
    /// <summary>
    /// Argument classes are plain holders with public mutable fields set once by the constructor.
    /// They validate nothing, and the sink creates a new one per callback, so one instance is
    /// shared only by the handlers of a single firing.
    /// </summary>
    public class _DGMEventControlEvents_LostFocusEvent {
        
        public object previousMapviewDispatch;
        
        public _DGMEventControlEvents_LostFocusEvent(object previousMapviewDispatch) {
            this.previousMapviewDispatch = previousMapviewDispatch;
        }
    }
    
    public class _DGMEventControlEvents_GainedFocusEvent {
        
        public object newMapviewDispatch;
        
        public _DGMEventControlEvents_GainedFocusEvent(object newMapviewDispatch) {
            this.newMapviewDispatch = newMapviewDispatch;
        }
    }
    
    /// <summary>
    /// Values are stored as received; a callback OnSize(h, 20, -5) yields changeInX 20 and
    /// changeInY -5 with no clamping or sign change.
    /// </summary>
    public class _DGMEventControlEvents_OnSizeEvent {
        
        public int handleToWindow;
        
        public int changeInX;
        
        public int changeInY;
        
        public _DGMEventControlEvents_OnSizeEvent(int handleToWindow, int changeInX, int changeInY) {
            this.handleToWindow = handleToWindow;
            this.changeInX = changeInX;
            this.changeInY = changeInY;
        }
    }
    
    /// <summary>
    /// windowZ is an int here, while the mouse argument classes hold window coordinates as doubles.
    /// </summary>
    public class _DGMEventControlEvents_MoveEvent {
        
        public int handleToWindow;
        
        public int windowX;
        
        public int windowY;
        
        public int windowZ;
        
        public _DGMEventControlEvents_MoveEvent(int handleToWindow, int windowX, int windowY, int windowZ) {
            this.handleToWindow = handleToWindow;
            this.windowX = windowX;
            this.windowY = windowY;
            this.windowZ = windowZ;
        }
    }
    
    public class _DGMEventControlEvents_DestroyEvent {
        
        public int handleToWindow;
        
        public _DGMEventControlEvents_DestroyEvent(int handleToWindow) {
            this.handleToWindow = handleToWindow;
        }
    }
    
    /// <summary>
    /// DblClick, MouseUp, Click, MouseMove and MouseDown use this same field layout but are
    /// distinct types, so code that treats them alike has to copy fields out of each.
    /// </summary>
    public class _DGMEventControlEvents_DblClickEvent {
        
        public object mapviewDispatch;
        
        public int button;
        
        public int key;
        
        public double windowX;
        
        public double windowY;
        
        public double windowZ;
        
        /// <summary>
        /// No code here converts between the window and world triples; both are stored exactly as
        /// the control supplied them.
        /// </summary>
        public double worldX;
        
        public double worldY;
        
        public double worldZ;
        
        public _DGMEventControlEvents_DblClickEvent(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ) {
            this.mapviewDispatch = mapviewDispatch;
            this.button = button;
            this.key = key;
            this.windowX = windowX;
            this.windowY = windowY;
            this.windowZ = windowZ;
            this.worldX = worldX;
            this.worldY = worldY;
            this.worldZ = worldZ;
        }
    }
    
    public class _DGMEventControlEvents_MouseUpEvent {
        
        public object mapviewDispatch;
        
        public int button;
        
        public int key;
        
        public double windowX;
        
        public double windowY;
        
        public double windowZ;
        
        public double worldX;
        
        public double worldY;
        
        public double worldZ;
        
        public _DGMEventControlEvents_MouseUpEvent(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ) {
            this.mapviewDispatch = mapviewDispatch;
            this.button = button;
            this.key = key;
            this.windowX = windowX;
            this.windowY = windowY;
            this.windowZ = windowZ;
            this.worldX = worldX;
            this.worldY = worldY;
            this.worldZ = worldZ;
        }
    }
    
    public class _DGMEventControlEvents_ClickEvent {
        
        public object mapviewDispatch;
        
        public int button;
        
        public int key;
        
        public double windowX;
        
        public double windowY;
        
        public double windowZ;
        
        public double worldX;
        
        public double worldY;
        
        public double worldZ;
        
        public _DGMEventControlEvents_ClickEvent(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ) {
            this.mapviewDispatch = mapviewDispatch;
            this.button = button;
            this.key = key;
            this.windowX = windowX;
            this.windowY = windowY;
            this.windowZ = windowZ;
            this.worldX = worldX;
            this.worldY = worldY;
            this.worldZ = worldZ;
        }
    }
    
    public class _DGMEventControlEvents_MouseMoveEvent {
        
        public object mapviewDispatch;
        
        public int button;
        
        public int key;
        
        public double windowX;
        
        public double windowY;
        
        public double windowZ;
        
        public double worldX;
        
        public double worldY;
        
        public double worldZ;
        
        public _DGMEventControlEvents_MouseMoveEvent(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ) {
            this.mapviewDispatch = mapviewDispatch;
            this.button = button;
            this.key = key;
            this.windowX = windowX;
            this.windowY = windowY;
            this.windowZ = windowZ;
            this.worldX = worldX;
            this.worldY = worldY;
            this.worldZ = worldZ;
        }
    }
    
    public class _DGMEventControlEvents_MouseDownEvent {
        
        public object mapviewDispatch;
        
        public int button;
        
        public int key;
        
        public double windowX;
        
        public double windowY;
        
        public double windowZ;
        
        public double worldX;
        
        public double worldY;
        
        public double worldZ;
        
        public _DGMEventControlEvents_MouseDownEvent(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ) {
            this.mapviewDispatch = mapviewDispatch;
            this.button = button;
            this.key = key;
            this.windowX = windowX;
            this.windowY = windowY;
            this.windowZ = windowZ;
            this.worldX = worldX;
            this.worldY = worldY;
            this.worldZ = worldZ;
        }
    }
    
    /// <summary>
    /// KeyUp and KeyDown share this layout; KeyPress drops shiftState.
    /// </summary>
    public class _DGMEventControlEvents_KeyUpEvent {
        
        public object mapviewDispatch;
        
        public int keyCode;
        
        public int shiftState;
        
        public _DGMEventControlEvents_KeyUpEvent(object mapviewDispatch, int keyCode, int shiftState) {
            this.mapviewDispatch = mapviewDispatch;
            this.keyCode = keyCode;
            this.shiftState = shiftState;
        }
    }
    
    public class _DGMEventControlEvents_KeyPressEvent {
        
        public object mapviewDispatch;
        
        public int keyCode;
        
        public _DGMEventControlEvents_KeyPressEvent(object mapviewDispatch, int keyCode) {
            this.mapviewDispatch = mapviewDispatch;
            this.keyCode = keyCode;
        }
    }
    
    public class _DGMEventControlEvents_KeyDownEvent {
        
        public object mapviewDispatch;
        
        public int keyCode;
        
        public int shiftState;
        
        public _DGMEventControlEvents_KeyDownEvent(object mapviewDispatch, int keyCode, int shiftState) {
            this.mapviewDispatch = mapviewDispatch;
            this.keyCode = keyCode;
            this.shiftState = shiftState;
        }
    }
    
    public class _DGMEventControlEvents_CloseEvent {
        
        public int handleToWindow;
        
        public _DGMEventControlEvents_CloseEvent(int handleToWindow) {
            this.handleToWindow = handleToWindow;
        }
    }
    
    /// <summary>
    /// Same coordinate fields as the mouse classes, but key and rotationDelta replace button and
    /// key; rotationDelta keeps its sign as received.
    /// </summary>
    public class _DGMEventControlEvents_WheelRotateEvent {
        
        public object mapviewDispatch;
        
        public int key;
        
        public int rotationDelta;
        
        public double windowX;
        
        public double windowY;
        
        public double windowZ;
        
        public double worldX;
        
        public double worldY;
        
        public double worldZ;
        
        public _DGMEventControlEvents_WheelRotateEvent(object mapviewDispatch, int key, int rotationDelta, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ) {
            this.mapviewDispatch = mapviewDispatch;
            this.key = key;
            this.rotationDelta = rotationDelta;
            this.windowX = windowX;
            this.windowY = windowY;
            this.windowZ = windowZ;
            this.worldX = worldX;
            this.worldY = worldY;
            this.worldZ = worldZ;
        }
    }
    
    /// <summary>
    /// fromClick and minimized are copied as received; the Deactivate class has no fromClick.
    /// </summary>
    public class _DGMEventControlEvents_ActivateEvent {
        
        public object pView;
        
        public bool fromClick;
        
        public bool minimized;
        
        public _DGMEventControlEvents_ActivateEvent(object pView, bool fromClick, bool minimized) {
            this.pView = pView;
            this.fromClick = fromClick;
            this.minimized = minimized;
        }
    }
    
    /// <summary>
    /// pView is typed object, so handlers must cast it themselves before using it as a view.
    /// </summary>
    public class _DGMEventControlEvents_DeactivateEvent {
        
        public object pView;
        
        public bool minimized;
        
        public _DGMEventControlEvents_DeactivateEvent(object pView, bool minimized) {
            this.pView = pView;
            this.minimized = minimized;
        }
    }
}
