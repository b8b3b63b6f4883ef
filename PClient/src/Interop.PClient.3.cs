/*
 * Declares runtime-callable wrappers for COM types: two creatable classes that edit geometries on
 * map views and convert geometries to and from stored values, and interfaces for database change
 * advice, a connection wizard, a collection, logging, measurement display and metadata lookup.
 * None of the methods has a managed body. Each call goes to a COM object, and every argument is
 * converted as its MarshalAs attribute says. Moves and rotations are split into Begin, repeated
 * update, End and Cancel calls, each taking a point, so a caller drives them from a sequence of
 * pointer events. A listener registered with AddListener gets IDBAdvisorCallback notifications and
 * hands back an int that RemoveListener later takes.
 */
namespace PClient {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ClassInterfaceAttribute with 0 is ClassInterfaceType.None, so no class interface is
    /// generated and the members are reached through _DGMGeometryEditService and
    /// GeometryEditService. Because of ComImport and the Guid, `new GeometryEditServiceClass()`
    /// makes the runtime create the COM object with that CLSID. TypeLibType 2 is the FCanCreate
    /// flag.
    /// </summary>
    [ClassInterfaceAttribute(((short)(0)))]
    [ComImportAttribute()]
    [GuidAttribute("24BD4000-F12A-11CF-AC01-08003601B769")]
    [TypeLibTypeAttribute(((short)(2)))]
    public class GeometryEditServiceClass : _DGMGeometryEditService, GeometryEditService {
        /// <summary>
        /// The map view is exchanged as a plain object, the same way AddMapView and RemoveMapView
        /// receive one as an IDispatch.
        /// </summary>
        public virtual extern object MapView { get; set; }
        /// <summary>
        /// Read-only count of the geometries held by the service; GetGeometry reads them back one
        /// at a time by int index.
        /// </summary>
        public virtual extern int GeometryCount { get; }
        
        /// <summary>
        /// The geometry and its style travel as IDispatch pointers. keyPointStyle is an optional
        /// VARIANT: when a C# caller omits it, Type.Missing is sent. The int result comes straight
        /// from the server.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        public virtual extern int AppendGeometry([In, MarshalAs(UnmanagedType.IDispatch)] object Geometry, [In, MarshalAs(UnmanagedType.IDispatch)] object geometryStyle, [In, Optional, MarshalAs(UnmanagedType.Struct)] object keyPointStyle);
        
        /// <summary>
        /// Returns the geometry at the given index as a late-bound IDispatch object, so the caller
        /// must cast it or call it dynamically.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743812)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetGeometry([In] int index);
        
        /// <summary>
        /// Item is sent as a VARIANT, so the types it may hold are set by the server. The keypoint
        /// and vertex methods below take Item in the same shape.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743813)]
        public virtual extern void RemoveGeometry([In, MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743814)]
        public virtual extern void RemoveAllGeometries();
        
        /// <summary>
        /// Each point crosses as a COM interface pointer of type PBasic.point, not as a copied
        /// structure.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743815)]
        public virtual extern void BeginMove([In, MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        /// <summary>
        /// Takes only the current point. Any starting point must come from a BeginMove call made
        /// earlier.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743816)]
        public virtual extern void Move([In, MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743817)]
        public virtual extern void EndMove([In, MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        /// <summary>
        /// Takes no point, unlike EndMove, so ending a move this way applies no final position.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743818)]
        public virtual extern void CancelMove();
        
        /// <summary>
        /// keypoint is an int position on Item. The optional style behaves as in AppendGeometry.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743819)]
        public virtual extern void SelectKeypoint([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] int keypoint, [In, Optional, MarshalAs(UnmanagedType.Struct)] object keyPointStyle);
        
        /// <summary>
        /// Covers every keypoint of Item at once and accepts the same optional style as
        /// SelectKeypoint.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743820)]
        public virtual extern void SelectAllKeypoints([In, MarshalAs(UnmanagedType.Struct)] object Item, [In, Optional, MarshalAs(UnmanagedType.Struct)] object keyPointStyle);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743821)]
        public virtual extern void UnSelectKeypoint([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] int keypoint);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743822)]
        public virtual extern void UnSelectAllKeypoints([In, MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743823)]
        public virtual extern void SetKeypointStyle([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] int keypointType, [In, MarshalAs(UnmanagedType.Struct)] object style);
        
        /// <summary>
        /// Reports the selection state set by SelectKeypoint and UnSelectKeypoint for the same Item
        /// and keypoint.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743824)]
        public virtual extern bool IsKeypointSelected([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] int keypoint);
        
        /// <summary>
        /// action is a 16-bit short, so values outside -32768 to 32767 cannot be passed.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743825)]
        public virtual extern bool IsEditable([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] short action);
        
        /// <summary>
        /// Inserts the point on the near side of the vertex index. InsertVertexAfter takes the same
        /// arguments and inserts on the far side.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743826)]
        public virtual extern void InsertVertexBefore([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] int vertex, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743827)]
        public virtual extern void InsertVertexAfter([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] int vertex, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743828)]
        public virtual extern void DeleteVertex([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] int vertex);
        
        /// <summary>
        /// Works on whatever SelectKeypoint or SelectAllKeypoints has selected on Item.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743829)]
        public virtual extern void DeleteSelectedVertices([In, MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// Only BeginRotate receives an origin. Rotate and EndRotate pass just the moving point, so
        /// the origin given here holds for the whole rotation.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743830)]
        public virtual extern void BeginRotate([In, MarshalAs(UnmanagedType.Interface)] PBasic.point point, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point origin);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743831)]
        public virtual extern void Rotate([In, MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743832)]
        public virtual extern void EndRotate([In, MarshalAs(UnmanagedType.Interface)] PBasic.point point);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743833)]
        public virtual extern void CancelRotate();
        
        /// <summary>
        /// Lower-case name kept as declared. Its int result has the same type as SetKeypointStyle's
        /// keypointType parameter.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743834)]
        public virtual extern int keypointType([In, MarshalAs(UnmanagedType.Struct)] object Item, [In] int keypoint);
        
        /// <summary>
        /// The parameter is named newValue even though the call adds a view rather than setting a
        /// property.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743835)]
        public virtual extern void AddMapView([In, MarshalAs(UnmanagedType.IDispatch)] object newValue);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743836)]
        public virtual extern void RemoveMapView([In, MarshalAs(UnmanagedType.IDispatch)] object newValue);
    }
    
    /// <summary>
    /// Same wrapper pattern as the edit service: no class interface, created by CLSID, reached
    /// through DGMGeometryStorageService and GeometryStorageService.
    /// </summary>
    [ClassInterfaceAttribute(((short)(0)))]
    [ComImportAttribute()]
    [GuidAttribute("7CB5DE80-C629-11CF-ABF4-08003601B769")]
    [TypeLibTypeAttribute(((short)(2)))]
    public class GeometryStorageServiceClass : DGMGeometryStorageService, GeometryStorageService {
        
        /// <summary>
        /// The @ prefix only lets the parameter be named field. The geometry goes in as an
        /// IDispatch.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743808)]
        public virtual extern void SetGeometry([In, MarshalAs(UnmanagedType.Interface)] GField @field, [In, MarshalAs(UnmanagedType.IDispatch)] object Geometry);
        
        /// <summary>
        /// Returns the geometry through an out parameter instead of a return value, so the method
        /// itself is void.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743809)]
        public virtual extern void GetGeometry([In, MarshalAs(UnmanagedType.Interface)] GField @field, [MarshalAs(UnmanagedType.IDispatch)] out object Geometry);
        
        /// <summary>
        /// Mirrors GeometryToStorage: this one takes chunk as a VARIANT and yields a geometry,
        /// while the other takes a geometry and yields chunk.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743810)]
        public virtual extern void StorageToGeometry([In, MarshalAs(UnmanagedType.Struct)] object chunk, [MarshalAs(UnmanagedType.IDispatch)] out object Geometry);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        public virtual extern void GeometryToStorage([In, MarshalAs(UnmanagedType.IDispatch)] object Geometry, [MarshalAs(UnmanagedType.Struct)] out object chunk);
    }
    
    /// <summary>
    /// IDBAdvisorCallback
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("79C6F481-2A35-40E0-86D5-FE05DCF3502A")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(((short)(80)))]
    public interface IDBAdvisorCallback {
        
        /// <summary>
        /// The interface is IUnknown-based, so calls bind by vtable slot. Keep the six methods in
        /// this order, or the COM side will call the wrong one. TypeLibFunc 64 is the FHidden flag.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610678272)]
        void OnRowChanges();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610678273)]
        void OnMembershipChanges();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610678274)]
        void OnDatabaseClose();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610678275)]
        void OnBeginTrans();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610678276)]
        void OnCommitTrans();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610678277)]
        void OnRollback();
    }
    
    /// <summary>
    /// IGMConnectWiz
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("FB53B103-DE64-11CF-A1A2-08003601D502")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(((short)(4240)))]
    public interface IGMConnectWiz {
        
        /// <summary>
        /// The interface is dispatch-only, so IDispatch::Invoke reaches these methods by DispIds 6
        /// and 7. Changing the numbers breaks the calls. PreserveSig keeps the declared int result.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        int NewConnection();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        int EditConnection([MarshalAs(UnmanagedType.Struct)] object index);
    }
    
    /// <summary>
    /// IDBAdvisor
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("3EA8FCB7-F958-4B4F-AEEE-254C04903684")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsDual)]
    [TypeLibTypeAttribute(((short)(4176)))]
    public interface IDBAdvisor {
        
        /// <summary>
        /// A dual interface can be bound by vtable order or by DispId, so both the member order and
        /// the DispIds must stay as they are.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1)]
        [TypeLibFuncAttribute(((short)(64)))]
        void Broadcast([In] bool vbLocalOnly);
        
        /// <summary>
        /// The server returns an int ID through plListenerID. RemoveListener takes an int of the
        /// same kind to detach that listener.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(6)]
        [TypeLibFuncAttribute(((short)(64)))]
        void AddListener([In, MarshalAs(UnmanagedType.Interface)] IDBAdvisorCallback punkListener, out int plListenerID);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(7)]
        [TypeLibFuncAttribute(((short)(64)))]
        void RemoveListener([In] int lListenerID);
        
        /// <summary>
        /// Keys and change types come back as two separate VARIANTs. The session and watermark
        /// inputs are optional VARIANTs, and GetAdvisorInfo returns ints with matching names that
        /// can be passed here.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [TypeLibFuncAttribute(((short)(64)))]
        void GetDatabaseChanges([In, MarshalAs(UnmanagedType.BStr)] string bstrTableName, [MarshalAs(UnmanagedType.Struct)] out object pvaKeys, [MarshalAs(UnmanagedType.Struct)] out object pvaChangeType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vlSessionID, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vlLocalWaterMark, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vlGlobalWaterMark);
        
        /// <summary>
        /// All three values are returned through out ints in one call.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(9)]
        [TypeLibFuncAttribute(((short)(64)))]
        void GetAdvisorInfo(out int plSessionID, out int plLocalWaterMark, out int plGlobalWaterMark);
        
        /// <summary>
        /// BeginTrans, CommitTrans and Rollback share their names with the OnBeginTrans,
        /// OnCommitTrans and OnRollback callbacks of IDBAdvisorCallback.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(10)]
        [TypeLibFuncAttribute(((short)(64)))]
        void BeginTrans();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(11)]
        [TypeLibFuncAttribute(((short)(64)))]
        void CommitTrans();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(12)]
        [TypeLibFuncAttribute(((short)(64)))]
        void Rollback();
        
        /// <summary>
        /// vKeys is a VARIANT, and the change kind is a plain int with no enum attached.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(13)]
        [TypeLibFuncAttribute(((short)(64)))]
        void LogModification([In, MarshalAs(UnmanagedType.BStr)] string bstrTableName, [In, MarshalAs(UnmanagedType.Struct)] object vKeys, [In] int lChangeType);
        
        /// <summary>
        /// The recordset parameter is passed by ref as an IDispatch object, keyed by a GUID given
        /// as a BSTR string.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(14)]
        [TypeLibFuncAttribute(((short)(64)))]
        void GetCoordSystemRecordset([In, MarshalAs(UnmanagedType.BStr)] string bstrGUID, [In, MarshalAs(UnmanagedType.IDispatch)] ref object ppGRecordsetCoordSystem);
        
        /// <summary>
        /// Returns a GMCollectionReadOnly interface pointer, not a late-bound object.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(15)]
        [TypeLibFuncAttribute(((short)(64)))]
        [return: MarshalAs(UnmanagedType.Interface)]
        GMCollectionReadOnly GetOriginatingPipes();
    }
    
    /// <summary>
    /// IGMCollectionReadOnly
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("1F934B60-89B8-4ACE-948E-BF4FADC06790")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(((short)(144)))]
    public interface IGMCollectionReadOnly {
        
        /// <summary>
        /// There are no DispIds, and the interface is IUnknown-based, so Add and Remove bind by
        /// vtable position. Key, before and after are optional VARIANTs.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Add([In, MarshalAs(UnmanagedType.Struct)] object vItem, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vKey, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vBefore, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vAfter);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] object vIndex);
    }
    
    /// <summary>
    /// IGMLogService
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("05425FD8-96F4-41AB-8247-9B2A343F404D")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsDual)]
    [TypeLibTypeAttribute(((short)(4176)))]
    public interface IGMLogService {
        
        /// <summary>
        /// StartLogging and StopLogging take no arguments and bracket any LogMessage calls.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void StartLogging();
        
        /// <summary>
        /// The C# default lets callers leave out MessageType, in which case gmlsInformation is
        /// sent.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(7)]
        void LogMessage([In, MarshalAs(UnmanagedType.BStr)] string MessageString, [In] MessageTypeConstants MessageType = MessageTypeConstants.gmlsInformation);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(8)]
        void StopLogging();
    }
    
    /// <summary>
    /// IGMMeasurementDisplay2
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("1AB74B45-1609-4627-AB01-85EFB872E0DF")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(((short)(4112)))]
    public interface IGMMeasurementDisplay2 {
        
        /// <summary>
        /// Dispatch-only interface: every method is reached by its DispId from 11 to 19 and returns
        /// a preserved int.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        int Show();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        int Hide();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(13)]
        int EndGeometry();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        int StartGeometry();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        int ProcessBackup();
        
        /// <summary>
        /// Both mouse handlers take a PBasic.point interface, while the timer and backup handlers
        /// take nothing.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(16)]
        int ProcessLeftMouseClick([MarshalAs(UnmanagedType.Interface)] PBasic.point ClickPoint);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        int ProcessMouseMove([MarshalAs(UnmanagedType.Interface)] PBasic.point MovePoint);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(18)]
        int ProcessTimerEvent();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(19)]
        int Initialize();
    }
    
    /// <summary>
    /// IGMMetadataExtension
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("344797F0-9C84-11D3-803D-006008A495B4")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(((short)(208)))]
    public interface IGMMetadataExtension {
        
        /// <summary>
        /// The extension object is returned only through the out IDispatch parameter.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610678272)]
        void GetMetadataExtension([MarshalAs(UnmanagedType.IDispatch)] out object ppdispMetadataExtension);
    }
}
