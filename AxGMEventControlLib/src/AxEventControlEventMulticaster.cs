/*
 * Receives the COM control's event callbacks and turns each one into a .NET event on the owning
 * AxEventControl. Each method copies its raw arguments, unchanged and in the same order, into a
 * new matching _DGMEventControlEvents_*Event object. It then hands that object to one internal
 * Raise method on the parent, passing the parent itself as sender. The class holds no state
 * besides the parent reference. It receives nothing until AxEventControl.CreateSink registers it
 * as the sink for the _DGMEventControlEvents interface, and DetachSink disconnects that
 * registration again.
 */
namespace AxGMEventControlLib
{


    /// <summary>
    /// ClassInterfaceType.None gives COM no class interface for this type, so a COM caller sees
    /// only the interfaces it implements, here the _DGMEventControlEvents callback interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxEventControlEventMulticaster : GMEventControlLib._DGMEventControlEvents
    {

        /// <summary>
        /// Owner whose internal Raise methods the callbacks forward to; it is set once in the
        /// constructor and also passed as sender, so handlers see the AxEventControl wrapper rather
        /// than the COM object.
        /// </summary>
        private AxEventControl parent;

        /// <summary>
        /// Nothing here checks parent for null; with a null parent each callback below throws
        /// NullReferenceException at its Raise call.
        /// </summary>
        public AxEventControlEventMulticaster(AxEventControl parent)
        {
            this.parent = parent;
        }

        public virtual void LostFocus(object previousMapviewDispatch)
        {
            // A fresh args object is built per callback, and the view object is stored as-is with
            // no conversion. Delivery is synchronous, so this method returns only after the
            // subscribed handlers have run, and an exception thrown by a handler propagates out of
            // it to whoever invoked the callback.
            _DGMEventControlEvents_LostFocusEvent e = new _DGMEventControlEvents_LostFocusEvent(previousMapviewDispatch);
            this.parent.RaiseOnLostFocusEvent(parent, e);
        }

        public virtual void GainedFocus(object newMapviewDispatch)
        {
            _DGMEventControlEvents_GainedFocusEvent e = new _DGMEventControlEvents_GainedFocusEvent(newMapviewDispatch);
            this.parent.RaiseOnGainedFocus(parent, e);
        }

        public virtual void OnSize(int handleToWindow, int changeInX, int changeInY)
        {
            // The handle and both size changes are stored without checks or conversion, in the
            // order received.
            _DGMEventControlEvents_OnSizeEvent e = new _DGMEventControlEvents_OnSizeEvent(handleToWindow, changeInX, changeInY);
            this.parent.RaiseOnOnSize(parent, e);
        }

        public virtual void Move(int handleToWindow, int windowX, int windowY, int windowZ)
        {
            _DGMEventControlEvents_MoveEvent e = new _DGMEventControlEvents_MoveEvent(handleToWindow, windowX, windowY, windowZ);
            this.parent.RaiseOnMoveEvent(parent, e);
        }

        public virtual void Destroy(int handleToWindow)
        {
            _DGMEventControlEvents_DestroyEvent e = new _DGMEventControlEvents_DestroyEvent(handleToWindow);
            this.parent.RaiseOnDestroy(parent, e);
        }

        public virtual void DblClick(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ)
        {
            // The nine values keep the constructor's order: view, button, key, then the window
            // triple, then the world triple. All six coordinates are doubles, so swapping two
            // arguments here would still compile but misreport positions.
            _DGMEventControlEvents_DblClickEvent e = new _DGMEventControlEvents_DblClickEvent(mapviewDispatch, button, key, windowX, windowY, windowZ, worldX, worldY, worldZ);
            this.parent.RaiseOnDblClick(parent, e);
        }

        public virtual void MouseUp(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ)
        {
            _DGMEventControlEvents_MouseUpEvent e = new _DGMEventControlEvents_MouseUpEvent(mapviewDispatch, button, key, windowX, windowY, windowZ, worldX, worldY, worldZ);
            this.parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void Click(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ)
        {
            // Example: a callback Click(view, 1, 0, 5, 7, 0, 10.5, 20.25, 0) becomes a ClickEvent
            // with button 1, windowX 5, worldX 10.5 and worldY 20.25. It reaches the ClickEvent
            // handlers with this multicaster's parent as sender.
            _DGMEventControlEvents_ClickEvent e = new _DGMEventControlEvents_ClickEvent(mapviewDispatch, button, key, windowX, windowY, windowZ, worldX, worldY, worldZ);
            this.parent.RaiseOnClickEvent(parent, e);
        }

        public virtual void MouseMove(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ)
        {
            _DGMEventControlEvents_MouseMoveEvent e = new _DGMEventControlEvents_MouseMoveEvent(mapviewDispatch, button, key, windowX, windowY, windowZ, worldX, worldY, worldZ);
            this.parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseDown(object mapviewDispatch, int button, int key, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ)
        {
            _DGMEventControlEvents_MouseDownEvent e = new _DGMEventControlEvents_MouseDownEvent(mapviewDispatch, button, key, windowX, windowY, windowZ, worldX, worldY, worldZ);
            this.parent.RaiseOnMouseDownEvent(parent, e);
        }

        public virtual void KeyUp(object mapviewDispatch, int keyCode, int shiftState)
        {
            _DGMEventControlEvents_KeyUpEvent e = new _DGMEventControlEvents_KeyUpEvent(mapviewDispatch, keyCode, shiftState);
            this.parent.RaiseOnKeyUpEvent(parent, e);
        }

        public virtual void KeyPress(object mapviewDispatch, int keyCode)
        {
            _DGMEventControlEvents_KeyPressEvent e = new _DGMEventControlEvents_KeyPressEvent(mapviewDispatch, keyCode);
            this.parent.RaiseOnKeyPressEvent(parent, e);
        }

        public virtual void KeyDown(object mapviewDispatch, int keyCode, int shiftState)
        {
            _DGMEventControlEvents_KeyDownEvent e = new _DGMEventControlEvents_KeyDownEvent(mapviewDispatch, keyCode, shiftState);
            this.parent.RaiseOnKeyDownEvent(parent, e);
        }

        public virtual void Close(int handleToWindow)
        {
            _DGMEventControlEvents_CloseEvent e = new _DGMEventControlEvents_CloseEvent(handleToWindow);
            this.parent.RaiseOnClose(parent, e);
        }

        public virtual void WheelRotate(object mapviewDispatch, int key, int rotationDelta, double windowX, double windowY, double windowZ, double worldX, double worldY, double worldZ)
        {
            // WheelRotate carries key and rotationDelta where the mouse callbacks carry button and
            // key, so its args class has a different field set from the mouse classes.
            _DGMEventControlEvents_WheelRotateEvent e = new _DGMEventControlEvents_WheelRotateEvent(mapviewDispatch, key, rotationDelta, windowX, windowY, windowZ, worldX, worldY, worldZ);
            this.parent.RaiseOnWheelRotate(parent, e);
        }

        public virtual void Activate(object pView, bool fromClick, bool minimized)
        {
            // Both flags are copied straight through; Deactivate below carries minimized but no
            // fromClick.
            _DGMEventControlEvents_ActivateEvent e = new _DGMEventControlEvents_ActivateEvent(pView, fromClick, minimized);
            this.parent.RaiseOnActivate(parent, e);
        }

        public virtual void Deactivate(object pView, bool minimized)
        {
            _DGMEventControlEvents_DeactivateEvent e = new _DGMEventControlEvents_DeactivateEvent(pView, minimized);
            this.parent.RaiseOnDeactivate(parent, e);
        }
    }

}
