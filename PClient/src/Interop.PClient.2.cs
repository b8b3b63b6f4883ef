namespace PClient
{

    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
#if PCLIENT_GDO_REPEATS
    [ComImport()]
    [Guid("12C00EE0-76B4-11CF-8357-08003601E5F9")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface GIndexes : _IGDynaCollection
    {

        [DispId(1610743808)]
        short Count { [DispId(1610743808)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
        
        [DispId(1610809344)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Append([In(), MarshalAs(UnmanagedType.IDispatch)] object Object);
        
        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Delete([In(), MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(0)]
        GIndex this[[In(), MarshalAs(UnmanagedType.Struct)] object index] { [DispId(0)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
    }
#endif
    
    #pragma warning disable 108
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    [Guid("0971342B-9D72-11D5-9283-0000E22B9EF0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class GMCollectionClass : _GMCollection, GMCollection, System.Collections.IEnumerable
    {
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void Add([In(), MarshalAs(UnmanagedType.Struct)] object vItem, 
                        [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object vKey, 
                        [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object vBefore, 
                        [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object vAfter);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void Remove([In(), MarshalAs(UnmanagedType.Struct)] object vIndex);
        
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    #pragma warning restore 108
    
    [ComImport()]
    [Guid("C341CBB6-BF86-4BE9-98F6-17A232749549")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public class GMCollectionReadOnlyClass : _GMCollectionReadOnly, GMCollectionReadOnly, IGMCollectionReadOnly, System.Collections.IEnumerable
    {

        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void Add([In(), MarshalAs(UnmanagedType.Struct)] object vItem, 
                        [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object vKey, 
                        [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object vBefore, 
                        [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object vAfter);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void Remove([In(), MarshalAs(UnmanagedType.Struct)] object vIndex);
    }
    
    [ComImport()]
    [Guid("72E88485-546A-11D1-BAAC-080036DB0B03")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public class GMGeomTransformClass : IGMTransformGeometry, GMGeomTransform
    {

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void AddCoordSystemByFileName([In()] int pCSUserId, 
                        [In(), MarshalAs(UnmanagedType.BStr)] string pCSFName);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void AddCoordSystemByObject([In()] int pCSUserId, 
                        [In(), MarshalAs(UnmanagedType.Interface)] PCSS.IGMCoordSystem pCSObject);
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern PCSS.IGMCoordSystem GetCoordSystem([In()] int pCSUserId);
        
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern object GetCoordSystemTransform([In()] int pFromCSUserId, 
                        [In()] int pToCSUserId);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void TransformGeometry([In(), MarshalAs(UnmanagedType.IUnknown)] object pCoordSysTransformPathToUse, 
                        [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pGeometry);
    }
    
    [ComImport()]
    [Guid("25A93305-2F27-4CC4-B633-0B94D264BB83")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public class GMLogServiceClass : IGMLogService, GMLogService
    {

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void StartLogging();
        
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void LogMessage([In(), MarshalAs(UnmanagedType.BStr)] string MessageString, 
                        [In()] MessageTypeConstants MessageType=MessageTypeConstants.gmlsInformation);
        
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void StopLogging();
    }
    
    [ComImport()]
    [Guid("69060C30-C183-11D0-96E2-006097382A0D")]
    [ComSourceInterfaces("PClient.ExtendedPropertySetEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public class GMPropertiesClass : IGMProperties, GMProperties, ExtendedPropertySetEvents_Event, System.Collections.IEnumerable
    {

        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        [DispId(1610743808)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern object GetValue([In(), MarshalAs(UnmanagedType.BStr)] string PropertyName);
        
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern int SetValue([In(), MarshalAs(UnmanagedType.BStr)] string PropertyName, 
                        [In(), MarshalAs(UnmanagedType.Struct)] object Value);

        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern void Append([In()] [MarshalAs(UnmanagedType.Interface)] GMProperty pProperty);
        
        [DispId(1610809347)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        public virtual extern GMProperty Remove([In(), MarshalAs(UnmanagedType.Struct)] object index);
    }
    
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public enum GModificationTypeConstants
    {
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        gdbInsert = 1,
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        gdbUpdate = 2,
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        gdbDelete = 3,
    }
    
#if PCLIENT_GDO_REPEATS
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [Guid("BCBD18C0-72D2-11CF-8357-08003601E5F9")]
    [DefaultMember("GFields")]
    public interface GRecordset
    {
        
        [DispId(0)]
        GFields GFields { [DispId(0)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }

        [DispId(1610743809)]
        bool BOF { [DispId(1610743809)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        Array get_Bookmark();
        
        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void set_Bookmark([In()] ref Array ppsach);

        [DispId(1610743812)]
        bool Bookmarkable { [DispId(1610743812)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }

        [DispId(1610743813)]
        short EditMode { [DispId(1610743813)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }

        [DispId(1610743814)]
        bool EOF { [DispId(1610743814)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }

        [DispId(1610743815)]
        Array LastModified { [DispId(1610743815)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }

        [DispId(1610743816)]
        string Name { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1610743816)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }

        [DispId(1610743817)]
        int RecordCount { [DispId(1610743817)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }

        [DispId(1610743818)]
        short Type { [DispId(1610743818)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }

        [DispId(1610743819)]
        bool Updatable { [DispId(1610743819)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(1610743820)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void AddNew();
        
        [DispId(1610743821)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void CancelUpdate();
        
        [DispId(1610743822)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Close();
        
        [DispId(1610743823)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Delete();
        
        [DispId(1610743824)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Edit();
        
        [DispId(1610743825)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetExtension([In(), MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(1610743826)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetRows([In(), MarshalAs(UnmanagedType.Struct)] object Rows);
        
        [DispId(1610743827)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Move([In()] int Rows, [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object StartBookmark);
        
        [DispId(1610743828)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void MoveFirst();
        
        [DispId(1610743829)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void MoveLast();
        
        [DispId(1610743830)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void MoveNext();
        
        [DispId(1610743831)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void MovePrevious();
        
        [DispId(1610743832)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Update();
    }
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [Guid("6CF50B40-7126-11CF-8357-08003601E5F9")]
    [ComImport()]
    public interface GRecordsets : _IGCollection
    {

        [DispId(1610743808)]
        short Count { [DispId(1610743808)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
        
        [DispId(0)]
        GRecordset this[[In(), MarshalAs(UnmanagedType.Struct)] object index] { [DispId(0)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
    }
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [Guid("9C76DF90-76A1-11CF-8357-08003601E5F9")]
    [DefaultMember("GFields")]
    [ComImport()]
    public interface GTableDef
    {
       
        [DispId(0)]
        GFields GFields { [DispId(0)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(1610743809)]
        GIndexes GIndexes { [DispId(1610743809)] [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(1610743810)]
        object DateCreated { [return: MarshalAs(UnmanagedType.Struct)] [DispId(1610743810)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(1610743811)]
        object LastUpdated { [return: MarshalAs(UnmanagedType.Struct)] [DispId(1610743811)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(1610743812)]
        string Name { [DispId(1610743812)] [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; [param: MarshalAs(UnmanagedType.BStr)] [param: In()] [DispId(1610743812)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] set; }
        
        [DispId(1610743814)]
        int RecordCount { [DispId(1610743814)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(1610743815)]
        bool Updatable { [DispId(1610743815)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        
        [DispId(1610743816)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [return: MarshalAs(UnmanagedType.Interface)]
        GField CreateField([In(), Optional(), MarshalAs(UnmanagedType.Struct)] object Name, 
                        [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object Type, 
                        [In(), Optional(), MarshalAs(UnmanagedType.Struct)] object Size);
        
        [DispId(1610743817)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [return: MarshalAs(UnmanagedType.Interface)]
        GIndex CreateIndex([In(), Optional(), MarshalAs(UnmanagedType.Struct)] object Name);
        
        [DispId(1610743818)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetExtension([In(), MarshalAs(UnmanagedType.BStr)] string Name);
    }
#endif
}
