namespace GMEventControlLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    ///CoClass EventControlClass
    ///</summary>
    [GuidAttribute("2635E9FC-96C9-11CF-8638-08003601B01F")]
    [ClassInterfaceAttribute(((short)(0)))]
    [TypeLibTypeAttribute(((short)(34)))]
    [ComSourceInterfacesAttribute("GMEventControlLib._DGMEventControlEvents\0\0")]
    [ComImportAttribute()]
    public class EventControlClass : _DGMEventControl, EventControl, _DGMEventControlEvents_Event
    {
        [DispIdAttribute(1)]
        public virtual extern int HesitationTime { get; set; }

        /// <summary>
        /// Remove the view from the event server.
        /// </summary>
        /// <param name="MapviewDispatch">
        /// Dispatch to the view
        /// </param>
        /// <returns>
        /// Non-negative number for successful call
        /// </returns>
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int RemoveMapView([MarshalAsAttribute(UnmanagedType.Interface)] MapviewLib.GMMapView MapviewDispatch);
        
        /// <summary>
        /// Add a view to capture events from
        /// </summary>
        /// <param name="NewMapviewDispatch">
        /// Dispatch to the view to which events will be given
        /// </param>
        /// <param name="EventServer">
        /// Interface to the graphics engine
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(3)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AddMapView([MarshalAsAttribute(UnmanagedType.Interface)] MapviewLib.GMMapView NewMapviewDispatch, [MarshalAsAttribute(UnmanagedType.IDispatch)] object EventServer);
        
        /// <summary>
        /// Capture Mouse events
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="InGraphicView">
        /// The mouse was within a graphics view
        /// </param>
        /// <param name="ActionButtonKey">
        /// Long containing flags for active buttons and keys
        /// </param>
        /// <param name="deviceX">
        /// Mouse position in view's X device units
        /// </param>
        /// <param name="deviceY">
        /// Mouse position in view's Y device units
        /// </param>
        /// <param name="deviceZ">
        /// Mouse position in view's Z device units
        /// </param>
        /// <param name="worldX">
        /// Mouse position in world X units
        /// </param>
        /// <param name="worldY">
        /// Mouse position in world Y units
        /// </param>
        /// <param name="worldZ">
        /// Mouse position in world Z units
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(4)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _Mouse([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool InGraphicView, int ActionButtonKey, double deviceX, double deviceY, double deviceZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Capture keyboard events
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="Action">
        /// This is an enum defined by Windows
        /// </param>
        /// <param name="KeyCode">
        /// Identifier for the key pressed or released
        /// </param>
        /// <param name="ShiftState">
        /// 1 or 2 for the shift or control keys
        /// </param>
        [DispIdAttribute(5)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _Keyboard([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, int Action, int KeyCode, int ShiftState);
        
        /// <summary>
        /// catch a lost focus event from the graphics window
        /// </summary>
        /// <param name="PreviousViewPointer">
        /// pointer to the previous view calling this method
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(6)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _LostFocus([MarshalAsAttribute(UnmanagedType.IDispatch)] object PreviousViewPointer);
        
        /// <summary>
        /// catch a gained focus event from the graphics window
        /// </summary>
        /// <param name="NewViewPointer">
        /// Pointer to the new view gaining focus
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(7)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _GainedFocus([MarshalAsAttribute(UnmanagedType.IDispatch)] object NewViewPointer);
        
        /// <summary>
        /// catch a resize event from the window
        /// </summary>
        /// <param name="HandleToWindow">
        /// the window handle that this message was sent to
        /// </param>
        /// <param name="ChangeInX">
        /// Change in the X direction
        /// </param>
        /// <param name="ChangeInY">
        /// Change in the Y direction
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(8)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _OnSize(int HandleToWindow, int ChangeInX, int ChangeInY);

        /// <summary>
        /// catch a move event from the window
        /// </summary>
        /// <param name="HandleToWindow">
        /// the window handle that this message was sent to
        /// </param>
        /// <param name="WindowX">
        /// X coordinate of the upper-left corner of the client area
        /// </param>
        /// <param name="WindowY">
        /// Y coordinate of the upper-left corner of the client area
        /// </param>
        /// <param name="WindowZ">
        /// Z coordinate of the upper-left corner of the client area
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(9)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _Move(int HandleToWindow, int WindowX, int WindowY, int WindowZ);
        
        /// <summary>
        /// catch a close event from the graphics window (user closing the OCX)
        /// </summary>
        /// <param name="HandleToWindow">
        /// Handle to the OCX window
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(10)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _Close(int HandleToWindow);
        
        /// <summary>
        /// catch the destroy event from the graphics window
        /// </summary>
        /// <param name="HandleToWindow">
        /// Handle to the window being destroyed
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(11)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _Destroy(int HandleToWindow);
        
        /// <summary>
        /// Capture Mouse wheel events
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="Key">
        /// Long containing flags for active buttons and keys
        /// </param>
        /// <param name="RotationDelta">
        /// Signed value specifying the wheel rotation
        /// </param>
        /// <param name="deviceX">
        /// Mouse position in view's X device units
        /// </param>
        /// <param name="deviceY">
        /// Mouse position in view's Y device units
        /// </param>
        /// <param name="deviceZ">
        /// Mouse position in view's Z device units
        /// </param>
        /// <param name="worldX">
        /// Mouse position in world X units
        /// </param>
        /// <param name="worldY">
        /// Mouse position in world Y units
        /// </param>
        /// <param name="worldZ">
        /// Mouse position in world Z units
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(12)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _WheelRotate([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, int Key, int RotationDelta, double deviceX, double deviceY, double deviceZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Activate a new view
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="FromClick">
        /// The view is activated by a mouse click
        /// </param>
        /// <param name="Minimized">
        /// The window calling is minimized
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(13)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _Activate([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool FromClick, bool Minimized);
        
        /// <summary>
        /// Deactivate a view
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="Minimized">
        /// The window calling is minimized
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(14)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int _Deactivate([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool Minimized);
        
        [DispIdAttribute(-552)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
    }
    
    /// <summary>
    ///Enumeration EventControlConstants
    ///</summary>
    public enum EventControlConstants
    {
        
        /// <summary>
        ///Constant gmecPrecise
        ///</summary>
        gmecPrecise = 32768,
    }
    
    /// <summary>
    ///Interface _DGMEventControl
    ///</summary>
    [GuidAttribute("2635E9FD-96C9-11CF-8638-08003601B01F")]
    [InterfaceTypeAttribute(((short)(2)))]
    [TypeLibTypeAttribute(((short)(4112)))]
    [ComImportAttribute()]
    public interface _DGMEventControl
    {
        [DispIdAttribute(1)]
        int HesitationTime { get; set; }

        
        /// <summary>
        /// Remove the view from the event server.
        /// </summary>
        /// <param name="MapviewDispatch">
        /// Dispatch to the view
        /// </param>
        /// <returns>
        /// Non-negative number for successful call
        /// </returns>
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int RemoveMapView([MarshalAsAttribute(UnmanagedType.Interface)] MapviewLib.GMMapView MapviewDispatch);
        
        /// <summary>
        /// Add a view to capture events from
        /// </summary>
        /// <param name="NewMapviewDispatch">
        /// Dispatch to the view to which events will be given
        /// </param>
        /// <param name="EventServer">
        /// Interface to the graphics engine
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(3)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AddMapView([MarshalAsAttribute(UnmanagedType.Interface)] MapviewLib.GMMapView NewMapviewDispatch, [MarshalAsAttribute(UnmanagedType.IDispatch)] object EventServer);
        
        /// <summary>
        /// Capture Mouse events
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="InGraphicView">
        /// The mouse was within a graphics view
        /// </param>
        /// <param name="ActionButtonKey">
        /// Long containing flags for active buttons and keys
        /// </param>
        /// <param name="deviceX">
        /// Mouse position in view's X device units
        /// </param>
        /// <param name="deviceY">
        /// Mouse position in view's Y device units
        /// </param>
        /// <param name="deviceZ">
        /// Mouse position in view's Z device units
        /// </param>
        /// <param name="worldX">
        /// Mouse position in world X units
        /// </param>
        /// <param name="worldY">
        /// Mouse position in world Y units
        /// </param>
        /// <param name="worldZ">
        /// Mouse position in world Z units
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(4)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _Mouse([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool InGraphicView, int ActionButtonKey, double deviceX, double deviceY, double deviceZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Capture keyboard events
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="Action">
        /// This is an enum defined by Windows
        /// </param>
        /// <param name="KeyCode">
        /// Identifier for the key pressed or released
        /// </param>
        /// <param name="ShiftState">
        /// 1 or 2 for the shift or control keys
        /// </param>
        [DispIdAttribute(5)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _Keyboard([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, int Action, int KeyCode, int ShiftState);
        
        /// <summary>
        /// catch a lost focus event from the graphics window
        /// </summary>
        /// <param name="PreviousViewPointer">
        /// pointer to the previous view calling this method
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(6)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _LostFocus([MarshalAsAttribute(UnmanagedType.IDispatch)] object PreviousViewPointer);
        
        /// <summary>
        /// catch a gained focus event from the graphics window
        /// </summary>
        /// <param name="NewViewPointer">
        /// Pointer to the new view gaining focus
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(7)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _GainedFocus([MarshalAsAttribute(UnmanagedType.IDispatch)] object NewViewPointer);
        
        /// <summary>
        /// catch a resize event from the window
        /// </summary>
        /// <param name="HandleToWindow">
        /// the window handle that this message was sent to
        /// </param>
        /// <param name="ChangeInX">
        /// Change in the X direction
        /// </param>
        /// <param name="ChangeInY">
        /// Change in the Y direction
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(8)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _OnSize(int HandleToWindow, int ChangeInX, int ChangeInY);

        /// <summary>
        /// catch a move event from the window
        /// </summary>
        /// <param name="HandleToWindow">
        /// the window handle that this message was sent to
        /// </param>
        /// <param name="WindowX">
        /// X coordinate of the upper-left corner of the client area
        /// </param>
        /// <param name="WindowY">
        /// Y coordinate of the upper-left corner of the client area
        /// </param>
        /// <param name="WindowZ">
        /// Z coordinate of the upper-left corner of the client area
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(9)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _Move(int HandleToWindow, int WindowX, int WindowY, int WindowZ);
        
        /// <summary>
        /// catch a close event from the graphics window (user closing the OCX)
        /// </summary>
        /// <param name="HandleToWindow">
        /// Handle to the OCX window
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(10)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _Close(int HandleToWindow);
        
        /// <summary>
        /// catch the destroy event from the graphics window
        /// </summary>
        /// <param name="HandleToWindow">
        /// Handle to the window being destroyed
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispIdAttribute(11)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _Destroy(int HandleToWindow);
        
        /// <summary>
        /// Capture Mouse wheel events
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="Key">
        /// Long containing flags for active buttons and keys
        /// </param>
        /// <param name="RotationDelta">
        /// Signed value specifying the wheel rotation
        /// </param>
        /// <param name="deviceX">
        /// Mouse position in view's X device units
        /// </param>
        /// <param name="deviceY">
        /// Mouse position in view's Y device units
        /// </param>
        /// <param name="deviceZ">
        /// Mouse position in view's Z device units
        /// </param>
        /// <param name="worldX">
        /// Mouse position in world X units
        /// </param>
        /// <param name="worldY">
        /// Mouse position in world Y units
        /// </param>
        /// <param name="worldZ">
        /// Mouse position in world Z units
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(12)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _WheelRotate([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, int Key, int RotationDelta, double deviceX, double deviceY, double deviceZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Activate a new view
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="FromClick">
        /// The view is activated by a mouse click
        /// </param>
        /// <param name="Minimized">
        /// The window calling is minimized
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(13)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _Activate([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool FromClick, bool Minimized);
        
        /// <summary>
        /// Deactivate a view
        /// </summary>
        /// <param name="pView">
        /// Pointer to the view
        /// </param>
        /// <param name="Minimized">
        /// The window calling is minimized
        /// </param>
        /// <returns>
        /// HRESULT
        /// </returns>
        [DispIdAttribute(14)]
        [TypeLibFuncAttribute(((short)(64)))]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int _Deactivate([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool Minimized);
        
        [DispIdAttribute(-552)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
    }
    
    /// <summary>
    ///Interface _DGMEventControlEvents
    ///</summary>
    [TypeLibTypeAttribute(((short)(4112)))]
    [InterfaceTypeAttribute(((short)(2)))]
    [GuidAttribute("2635E9FE-96C9-11CF-8638-08003601B01F")]
    [ComImportAttribute()]
    public interface _DGMEventControlEvents
    {
        
        /// <summary>
        /// Notifies what view most recently lost focus
        /// </summary>
        /// <param name="PreviousMapviewDispatch">
        /// An interface to the view that recently lost focus
        /// </param>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LostFocus([MarshalAsAttribute(UnmanagedType.IDispatch)] object PreviousMapviewDispatch);
        
        /// <summary>
        /// Notifies what view most recently obtained focus
        /// </summary>
        /// <param name="NewMapviewDispatch">
        /// An interface to the view that got focus
        /// </param>
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GainedFocus([MarshalAsAttribute(UnmanagedType.IDispatch)] object NewMapviewDispatch);
        
        /// <summary>
        /// Notifies that the user has changed the size of the window
        /// </summary>
        /// <param name="HandleToWindow">
        /// Handle to the window the user is changing size
        /// </param>
        /// <param name="ChangeInX">
        /// Change in X
        /// </param>
        /// <param name="ChangeInY">
        /// change in Y
        /// </param>
        [DispIdAttribute(3)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnSize(int HandleToWindow, int ChangeInX, int ChangeInY);
        
        /// <summary>
        /// Notifies that the user has moved the window
        /// </summary>
        /// <param name="HandleToWindow">
        /// Handle to the window that has moved
        /// </param>
        /// <param name="WindowX">
        /// X coordinate of the upper-left corner of the client area
        /// </param>
        /// <param name="WindowY">
        /// Y coordinate of the upper-left corner of the client area
        /// </param>
        /// <param name="WindowZ">
        /// Z coordinate of the upper-left corner of the client area
        /// </param>
        [DispIdAttribute(4)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Move(int HandleToWindow, int WindowX, int WindowY, int WindowZ);
        
        /// <summary>
        /// Notifies that the user is destroying the window
        /// </summary>
        /// <param name="HandleToWindow">
        /// Handle to the window that is being destroyed
        /// </param>
        [DispIdAttribute(5)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Destroy(int HandleToWindow);
        
        /// <summary>
        /// Notifies that the button was double clicked
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="Button">
        /// Button pressed
        /// </param>
        /// <param name="Key">
        /// Key pressed
        /// </param>
        /// <param name="WindowX">
        /// Mouse coordinate in pane x-axis
        /// </param>
        /// <param name="WindowY">
        /// Mouse coordinate in pane y-axis
        /// </param>
        /// <param name="WindowZ">
        /// Mouse coordinate in pane z-axis
        /// </param>
        /// <param name="worldX">
        /// Mouse coordinate in world x-axis
        /// </param>
        /// <param name="worldY">
        /// Mouse coordinate in world y-axis
        /// </param>
        /// <param name="worldZ">
        /// Mouse coordinate in world z-axis
        /// </param>
        [DispIdAttribute(7)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DblClick([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Notifies that the button was released
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="Button">
        /// Button released
        /// </param>
        /// <param name="Key">
        /// Key pressed
        /// </param>
        /// <param name="WindowX">
        /// Mouse coordinate in pane x-axis
        /// </param>
        /// <param name="WindowY">
        /// Mouse coordinate in pane y-axis
        /// </param>
        /// <param name="WindowZ">
        /// Mouse coordinate in pane z-axis
        /// </param>
        /// <param name="worldX">
        /// Mouse coordinate in world x-axis
        /// </param>
        /// <param name="worldY">
        /// Mouse coordinate in world y-axis
        /// </param>
        /// <param name="worldZ">
        /// Mouse coordinate in world z-axis
        /// </param>
        [DispIdAttribute(8)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseUp([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Notifies that the button was clicked
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="Button">
        /// Button pressed
        /// </param>
        /// <param name="Key">
        /// Key pressed
        /// </param>
        /// <param name="WindowX">
        /// Mouse coordinate in pane x-axis
        /// </param>
        /// <param name="WindowY">
        /// Mouse coordinate in pane y-axis
        /// </param>
        /// <param name="WindowZ">
        /// Mouse coordinate in pane z-axis
        /// </param>
        /// <param name="worldX">
        /// Mouse coordinate in world x-axis
        /// </param>
        /// <param name="worldY">
        /// Mouse coordinate in world y-axis
        /// </param>
        /// <param name="worldZ">
        /// Mouse coordinate in world z-axis
        /// </param>
        [DispIdAttribute(9)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Click([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Notifies that the mouse was moved
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="Button">
        /// Button pressed
        /// </param>
        /// <param name="Key">
        /// Key pressed
        /// </param>
        /// <param name="WindowX">
        /// Mouse coordinate in pane x-axis
        /// </param>
        /// <param name="WindowY">
        /// Mouse coordinate in pane y-axis
        /// </param>
        /// <param name="WindowZ">
        /// Mouse coordinate in pane z-axis
        /// </param>
        /// <param name="worldX">
        /// Mouse coordinate in world x-axis
        /// </param>
        /// <param name="worldY">
        /// Mouse coordinate in world y-axis
        /// </param>
        /// <param name="worldZ">
        /// Mouse coordinate in world z-axis
        /// </param>
        [DispIdAttribute(10)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseMove([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Notifies that a mouse button was pressed
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="Button">
        /// Button pressed
        /// </param>
        /// <param name="Key">
        /// Key pressed
        /// </param>
        /// <param name="WindowX">
        /// Mouse coordinate in pane x-axis
        /// </param>
        /// <param name="WindowY">
        /// Mouse coordinate in pane y-axis
        /// </param>
        /// <param name="WindowZ">
        /// Mouse coordinate in pane z-axis
        /// </param>
        /// <param name="worldX">
        /// Mouse coordinate in world x-axis
        /// </param>
        /// <param name="worldY">
        /// Mouse coordinate in world y-axis
        /// </param>
        /// <param name="worldZ">
        /// Mouse coordinate in world z-axis
        /// </param>
        [DispIdAttribute(11)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseDown([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Notifies that a key was released
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="KeyCode">
        /// Key Code of the key released
        /// </param>
        /// <param name="ShiftState">
        /// State of SHIFT, CTRL keys
        /// </param>
        [DispIdAttribute(12)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyUp([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int KeyCode, int ShiftState);
        
        /// <summary>
        /// Notifies that a key was pressed
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="KeyCode">
        /// VB Key Code of the key pressed
        /// </param>
        [DispIdAttribute(13)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyPress([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int KeyCode);
        
        /// <summary>
        /// Notifies that a key was pressed
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="KeyCode">
        /// Windows API key pressed
        /// </param>
        /// <param name="ShiftState">
        /// Shift, Ctrl, Alt keys
        /// </param>
        [DispIdAttribute(14)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyDown([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int KeyCode, int ShiftState);
        
        /// <summary>
        /// Catch the close event from the graphics window
        /// </summary>
        /// <param name="HandleToWindow">
        /// Handle of window being closed
        /// </param>
        [DispIdAttribute(6)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Close(int HandleToWindow);
        
        /// <summary>
        /// Notifies that the mouse wheel was rotated
        /// </summary>
        /// <param name="MapviewDispatch">
        /// An interface to the view that has focus
        /// </param>
        /// <param name="Key">
        /// Key pressed
        /// </param>
        /// <param name="RotationDelta">
        /// Rotation amount
        /// </param>
        /// <param name="WindowX">
        /// Mouse position in device x-axis
        /// </param>
        /// <param name="WindowY">
        /// Mouse position in device y-axis
        /// </param>
        /// <param name="WindowZ">
        /// Mouse position in device z-axis
        /// </param>
        /// <param name="worldX">
        /// Mouse position in world x-axis
        /// </param>
        /// <param name="worldY">
        /// Mouse position in world y-axis
        /// </param>
        /// <param name="worldZ">
        /// Mouse position in world z-axis
        /// </param>
        [DispIdAttribute(15)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void WheelRotate([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Key, int RotationDelta, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);
        
        /// <summary>
        /// Notifies what view was most recently activated
        /// </summary>
        /// <param name="pView">
        /// pointer to window activating
        /// </param>
        /// <param name="FromClick">
        /// Window Activating because of a mouse click
        /// </param>
        /// <param name="Minimized">
        /// Window has been minimized
        /// </param>
        [DispIdAttribute(16)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Activate([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool FromClick, bool Minimized);
        
        /// <summary>
        /// Notifies what view was most recently deactivated
        /// </summary>
        /// <param name="pView">
        /// pointer to window deactivating
        /// </param>
        /// <param name="Minimized">
        /// Window has been minimized
        /// </param>
        [DispIdAttribute(17)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Deactivate([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool Minimized);
    }
    
    /// <summary>
    ///_DGMEventControlEvents_ActivateEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_ActivateEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool FromClick, bool Minimized);
    
    /// <summary>
    ///_DGMEventControlEvents_ClickEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_ClickEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);

    /// <summary>
    ///_DGMEventControlEvents_CloseEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_CloseEventHandler(int HandleToWindow);
    
    /// <summary>
    ///_DGMEventControlEvents_DblClickEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_DblClickEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);

    /// <summary>
    ///_DGMEventControlEvents_DeactivateEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_DeactivateEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object pView, bool Minimized);

    /// <summary>
    ///_DGMEventControlEvents_DestroyEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_DestroyEventHandler(int HandleToWindow);

    /// <summary>
    ///_DGMEventControlEvents_GainedFocusEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_GainedFocusEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object NewMapviewDispatch);

    /// <summary>
    ///_DGMEventControlEvents_KeyDownEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_KeyDownEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int KeyCode, int ShiftState);

    /// <summary>
    ///_DGMEventControlEvents_KeyPressEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_KeyPressEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int KeyCode);

    /// <summary>
    ///_DGMEventControlEvents_KeyUpEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_KeyUpEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int KeyCode, int ShiftState);
    
    /// <summary>
    ///_DGMEventControlEvents_LostFocusEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_LostFocusEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object PreviousMapviewDispatch);
    
    /// <summary>
    ///_DGMEventControlEvents_MouseDownEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_MouseDownEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);

    /// <summary>
    ///_DGMEventControlEvents_MouseMoveEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_MouseMoveEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);
    
    /// <summary>
    ///_DGMEventControlEvents_MouseUpEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_MouseUpEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Button, int Key, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);

    /// <summary>
    ///_DGMEventControlEvents_MoveEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_MoveEventHandler(int HandleToWindow, int WindowX, int WindowY, int WindowZ);

    /// <summary>
    ///_DGMEventControlEvents_OnSizeEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_OnSizeEventHandler(int HandleToWindow, int ChangeInX, int ChangeInY);

    /// <summary>
    ///_DGMEventControlEvents_WheelRotateEventHandler
    ///</summary>
    [ComVisibleAttribute(false)]
    public delegate void _DGMEventControlEvents_WheelRotateEventHandler([MarshalAsAttribute(UnmanagedType.IDispatch)] object MapviewDispatch, int Key, int RotationDelta, double WindowX, double WindowY, double WindowZ, double worldX, double worldY, double worldZ);
}
