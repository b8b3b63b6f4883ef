/*
 * Declares the COM contracts that let managed code drive a selected-objects collection, a
 * browse-folder dialog and two geometry services, one for digitizing and one for editing. It also
 * declares the event interface through which native code reports selection changes. Every
 * interface is marked ComImport with a fixed GUID, so the runtime forwards calls to the native
 * object by that identity and no managed implementation is involved. Object-typed arguments cross
 * the boundary either as IDispatch pointers or as VARIANTs, as each MarshalAs attribute selects.
 * The three delegate types mirror the event interface one-to-one and are the handler types the
 * sink helper stores and invokes.
 */
namespace PClient {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The GUID must match the native interface exactly, because casting a COM object to this type
    /// performs QueryInterface with it and throws InvalidCastException when the object does not
    /// answer.
    /// </summary>
    [ComImport()]
    [Guid("45521CB0-8440-11D0-A742-08003601E049")]
    [TypeLibType(((short)(4160)))]
    public interface _DDocSelectedObjects {
        
        /// <summary>
        /// InternalCall together with ComImport means the member has no managed body and the
        /// runtime dispatches the call to the COM object. Members are bound by declaration order in
        /// the vtable, so inserting or reordering declarations shifts every later slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        void Add([In()] [MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
        
        /// <summary>
        /// Takes the object the same way as Add, as an IDispatch pointer, so a managed object
        /// passed here must be COM-visible through IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void Remove([In()] [MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Clear();
        
        /// <summary>
        /// The index is marshaled as a VARIANT, so whatever value the native collection accepts as
        /// a key can be passed. The result comes back as an IDispatch object that callers cast to
        /// the interface they need.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([In()] [MarshalAs(UnmanagedType.Struct)] object index);
        
        /// <summary>
        /// Returns a managed bool converted from the native return value for the given object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        bool IsMember([In()] [MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
        
        /// <summary>
        /// Unlike the other members, this one takes a typed interface from the GDO library rather
        /// than IDispatch, so the argument must implement GDO.GRecordset.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        void AddRecordsetObject([In()] [MarshalAs(UnmanagedType.Interface)] GDO.GRecordset pRecordset);
    }
    
    /// <summary>
    /// Outgoing interface that the native selection raises notifications on. Managed code
    /// implements it through a sink helper rather than calling it.
    /// </summary>
    [ComImport()]
    [Guid("5B0B2ACC-34B2-4B9F-B1DD-C0FC3567BD81")]
    [TypeLibType(((short)(4240)))]
    public interface _DDocSelectedObjectsEvents {
        
        /// <summary>
        /// Receives the object being added as an IDispatch pointer. The sink helper forwards it
        /// unchanged to its delegate.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddObject([In()] [MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
        
        /// <summary>
        /// Mirrors AddObject for removals.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveObject([In()] [MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
        
        /// <summary>
        /// Carries no arguments, so a handler learns only that the selection was emptied, not which
        /// objects left it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ClearObjects();
    }
    
    /// <summary>
    /// ComVisible(false) keeps the delegate out of COM type information; its parameter shape
    /// matches AddObject so the sink can pass the argument straight through.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDocSelectedObjectsEvents_AddObjectEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
    
    /// <summary>
    /// Parameterless, matching ClearObjects.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDocSelectedObjectsEvents_ClearObjectsEventHandler();
    
    /// <summary>
    /// Matches RemoveObject's single IDispatch argument.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDocSelectedObjectsEvents_RemoveObjectEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object pGMObject);
    
    /// <summary>
    /// Declares a single parameterless Show member.
    /// </summary>
    [ComImport()]
    [Guid("E921BA20-2E62-11D0-826F-080036FE2802")]
    [TypeLibType(((short)(4304)))]
    public interface _DGMBrowseFolderDialog {
        
        /// <summary>
        /// The DispId follows the numbering of the native type library and is what late-bound
        /// callers use to reach Show.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020004)]
        void Show();
    }
    
    /// <summary>
    /// Service that accumulates geometries and points against one or more map views. Most point and
    /// state members take an optional VARIANT that identifies which appended geometry they apply
    /// to.
    /// </summary>
    [ComImport()]
    [Guid("DAF15B80-E3C5-11CF-ABFE-08003601B769")]
    [TypeLibType(((short)(4304)))]
    public interface _DGMGeometryDigitizeService {
        /// <summary>
        /// The property's get and set accessors occupy vtable slots ahead of AppendGeometry, so
        /// moving this declaration shifts every method after it.
        /// </summary>
        object MapView { get; set; }
        
        /// <summary>
        /// Returns an int produced by the service. The optional keyPointStyle and isEmpty VARIANTs
        /// may be left out by callers.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020003)]
        int AppendGeometry([In()] [MarshalAs(UnmanagedType.IDispatch)] object Geometry, [In()] [MarshalAs(UnmanagedType.IDispatch)] object geometryStyle, [In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object keyPointStyle, [In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object isEmpty);
        
        /// <summary>
        /// Looks up a geometry by plain int, whereas RemoveGeometry and the other item-scoped
        /// members take a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020004)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetGeometry([In()] int index);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020005)]
        void RemoveGeometry([In()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020006)]
        void RemoveAllGeometries();
        
        /// <summary>
        /// The point crosses as a typed PBasic.point interface, not IDispatch, so callers must pass
        /// an object implementing that interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020007)]
        void DynamicPoint([In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point, [In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020008)]
        void AppendPoint([In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point, [In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020009)]
        void RemoveLastPoint([In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000a)]
        void RemoveAllPoints([In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// Both validity checks return a managed bool for the optional item, with the same argument
        /// convention as the point members above.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000b)]
        bool IsGeometryValid([In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000c)]
        bool IsGeometryComplete([In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// Mode is a plain int whose accepted values are defined by the native service;
        /// GetDigitizeMode returns the same kind of value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000d)]
        void SetDigitizeMode([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int Mode);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000e)]
        int GetDigitizeMode([In()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// Map views are attached and detached as IDispatch objects, alongside the single MapView
        /// property.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000f)]
        void AddMapView([In()] [MarshalAs(UnmanagedType.IDispatch)] object newValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020010)]
        void RemoveMapView([In()] [MarshalAs(UnmanagedType.IDispatch)] object newValue);
        
        /// <summary>
        /// Takes the target item, a new IDispatch geometry and the same optional isEmpty flag that
        /// AppendGeometry accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020011)]
        void ExtendGeometry([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] [MarshalAs(UnmanagedType.IDispatch)] object newGeometry, [In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object isEmpty);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020012)]
        void RemoveLastGeometry([In()] [MarshalAs(UnmanagedType.Struct)] object Item);
    }
    
    /// <summary>
    /// Editing counterpart of the digitize service. It adds a read-only GeometryCount and groups of
    /// move, rotate, key-point and vertex members that all address a geometry through a VARIANT
    /// item.
    /// </summary>
    [ComImport()]
    [Guid("24BD4001-F12A-11CF-AC01-08003601B769")]
    [TypeLibType(((short)(4304)))]
    public interface _DGMGeometryEditService {
        object MapView { get; set; }
        /// <summary>
        /// Read-only, so only a getter takes a vtable slot here.
        /// </summary>
        int GeometryCount { get; }
        
        /// <summary>
        /// Same shape as the digitize AppendGeometry minus the isEmpty argument, so code moving
        /// between the two services must drop that argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020003)]
        int AppendGeometry([In()] [MarshalAs(UnmanagedType.IDispatch)] object Geometry, [In()] [MarshalAs(UnmanagedType.IDispatch)] object geometryStyle, [In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object keyPointStyle);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020004)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetGeometry([In()] int index);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020005)]
        void RemoveGeometry([In()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020006)]
        void RemoveAllGeometries();
        
        /// <summary>
        /// Move, EndMove and the rotate members take the point as a PBasic.point interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020007)]
        void BeginMove([In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020008)]
        void Move([In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020009)]
        void EndMove([In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000a)]
        void CancelMove();
        
        /// <summary>
        /// Key points are addressed by int position within the item, with an optional style VARIANT
        /// applied to the selection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000b)]
        void SelectKeypoint([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int keypoint, [In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object keyPointStyle);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000c)]
        void SelectAllKeypoints([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In(), Optional()] [MarshalAs(UnmanagedType.Struct)] object keyPointStyle);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000d)]
        void UnSelectKeypoint([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int keypoint);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000e)]
        void UnSelectAllKeypoints([In()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000f)]
        void SetKeypointStyle([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int keypointType, [In()] [MarshalAs(UnmanagedType.Struct)] object style);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020010)]
        bool IsKeypointSelected([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int keypoint);
        
        /// <summary>
        /// The action code is passed as a 16-bit short, unlike the int arguments elsewhere in this
        /// interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020011)]
        bool IsEditable([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] short action);
        
        /// <summary>
        /// InsertVertexBefore and InsertVertexAfter differ only in which side of the int vertex
        /// index the new point goes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020012)]
        void InsertVertexBefore([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int vertex, [In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020013)]
        void InsertVertexAfter([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int vertex, [In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020014)]
        void DeleteVertex([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int vertex);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020015)]
        void DeleteSelectedVertices([In()] [MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// BeginRotate is the one rotate member that takes a second point, the origin.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020016)]
        void BeginRotate([In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point, [In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point origin);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020017)]
        void Rotate([In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020018)]
        void EndRotate([In()] [MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020019)]
        void CancelRotate();
        
        /// <summary>
        /// Returns an int for one key point of the item. The member name keeps the lowercase
        /// spelling of the native type library.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002001a)]
        int keypointType([In()] [MarshalAs(UnmanagedType.Struct)] object Item, [In()] int keypoint);
        
        /// <summary>
        /// Same attach and detach pair as on the digitize service.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002001b)]
        void AddMapView([In()] [MarshalAs(UnmanagedType.IDispatch)] object newValue);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002001c)]
        void RemoveMapView([In()] [MarshalAs(UnmanagedType.IDispatch)] object newValue);
    }
}
