#pragma warning disable CS1591

namespace PDBPipe
{
    using System;
    using System.Runtime.InteropServices;
    using System.Reflection;
    
    
    /// <summary>
    /// Class CustomDataPipeClass
    /// </summary>
    [ComImport()]
    [Guid("09713385-9D72-11D5-9283-0000E22B9EF0")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class CustomDataPipeClass : DGMCustomDataPipe, CustomDataPipe
    {
        
        /// <summary>
        /// Every member of this class is an extern with no body, so the call runs on the COM object
        /// created for this class's Guid. The result arrives as an interface pointer wrapped by the
        /// runtime.
        /// </summary>
        public virtual extern GFields GFields { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        /// The Interface return marshalling has to match the DGMCustomDataPipe declaration, because
        /// the class satisfies that interface through these externs.
        /// </summary>
        public virtual extern GRecordset OutputRecordset { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <summary>
        /// All three arguments are optional VARIANTs, so a caller may leave out the name, the type
        /// or the size.
        /// </summary>
        [DispId(0x4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GField CreateField([In, Optional, MarshalAs(UnmanagedType.Struct)] object Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Size);
        
        /// <summary>
        /// The extension comes back as an IDispatch object, so callers must use late binding or
        /// cast it to a known interop interface.
        /// </summary>
        [DispId(0x5)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetExtension([In, MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// vInput and the optional vRows cross as VARIANTs, and the managed signature puts no limit
        /// on what they hold.
        /// </summary>
        [DispId(0x6)]
        public virtual extern void Import([In, MarshalAs(UnmanagedType.Struct)] object vInput, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vRows);
        
        /// <summary>
        /// Takes no arguments. A failing HRESULT from the COM side surfaces here as a managed
        /// exception rather than a return code.
        /// </summary>
        [DispId(0x7)]
        public virtual extern void ClearData();
        
        [DispId(0x8)]
        public virtual extern void ClearAll();
        
        /// <summary>
        /// These parameters have no explicit In attribute, but by-value reference parameters are
        /// marshalled in only by default, so they behave like the neighbouring declarations.
        /// </summary>
        [DispId(0x9)]
        public virtual extern void SetFieldExtension([MarshalAs(UnmanagedType.Interface)] GField pAddedField, [MarshalAs(UnmanagedType.BStr)] string bstrName, [MarshalAs(UnmanagedType.IDispatch)] object pExtension);
    }
    
    /// <summary>
    /// Class CustomFieldsPipeClass
    /// </summary>
    [ComImport()]
    [Guid("1D534CF0-10C3-11D4-8084-006008A495B4")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class CustomFieldsPipeClass : IGMCustomFieldsPipe, CustomFieldsPipe, IGMCustomField
    {
        
        /// <summary>
        /// The name is a BSTR and the type a 16-bit short, while the subtype and the coordinate
        /// system extension are optional VARIANTs. This is the only member declared here, even
        /// though the class lists three interfaces.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GField CreateField([In, MarshalAs(UnmanagedType.BStr)] string bstrName, [In] short shType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vSubtype, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vCoordinateSystemExtension);
    }
    
    /// <summary>
    /// Class CustomFilterPipeClass
    /// </summary>
    [ComImport()]
    [Guid("E8E18172-95FE-11D3-A2E1-006097383113")]
    [TypeLibType(((short)(2)))]
    [DefaultMember("CustomFilterService")]
    [ClassInterface(((short)(0)))]
    public class CustomFilterPipeClass : IGMCustomFilterPipe, CustomFilterPipe
    {
        
        /// <summary>
        /// TypeLibFunc 64 is the hidden flag, so type library browsers omit this member, but
        /// managed code can still call it. All bookmarks arrive in one VARIANT.
        /// </summary>
        [DispId(0xA)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void SetInitialBookmarks([In, MarshalAs(UnmanagedType.Struct)] object vBookmarks);
    }
    
    /// <summary>
    /// Class CustomFunctionsServiceClass
    /// </summary>
    [ComImport()]
    [Guid("09713390-9D72-11D5-9283-0000E22B9EF0")]
    [TypeLibType(((short)(0x0012)))]
    [ClassInterface(((short)(0)))]
    public class CustomFunctionsServiceClass : DGMCustomFunctionsService, CustomFunctionsService
    {
        
        /// <summary>
        /// Hidden like the other flagged members of this class. The package is named by a ProgID
        /// passed as a BSTR.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        public virtual extern void RegisterCustomFunctionPackage([In, MarshalAs(UnmanagedType.BStr)] string ProgID);
        
        /// <summary>
        /// Looks up by integer index and returns an untyped VARIANT, which callers must inspect or
        /// cast.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object Category([In] int lCategoryIndex);
        
        /// <summary>
        /// Takes a category index plus a function index within it, so it uses the same category
        /// indexing as Category.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetFunctionInfo([In] int lCategoryIndex, [In] int lFunctionInfoIndex);
        
        /// <summary>
        /// The only member of this class without the hidden flag. It maps one BSTR name to another.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFunctionNameByEnglishFullName([In, MarshalAs(UnmanagedType.BStr)] string bstrEnglishFullName);
        
        [TypeLibFunc(((short)(64)))]
        public virtual extern void SetMCUFunctions([In, MarshalAs(UnmanagedType.Interface)] FunctionalAttribute pDGMFunctionalAttribute);
    }
    
    /// <summary>
    /// Interface CustomSourceObjectFactory
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("AC801A00-C751-11D2-BFB0-006097CA42DE")]
    public interface CustomSourceObjectFactory
    {
        
        /// <summary>
        /// Results come back through out parameters instead of return values. A failing HRESULT
        /// becomes an exception before the out value can be used.
        /// </summary>
        [DispId(1610743808)]
        void CreateGRecordset([In] bool Bookmarkable, [In, MarshalAs(UnmanagedType.BStr)] string Name, [In] short Type, [In] bool Updatable, [Out, MarshalAs(UnmanagedType.Interface)] out GRecordset Recordset);
        
        /// <summary>
        /// Uses the same out pattern as CreateGRecordset, built from a collating order, an
        /// updatable flag and three source names.
        /// </summary>
        [DispId(1610743809)]
        void CreateGField([In] int CollatingOrder, [In] bool DataUpdatable, [In, MarshalAs(UnmanagedType.BStr)] string SourceDatabase, [In, MarshalAs(UnmanagedType.BStr)] string SourceTable, [In, MarshalAs(UnmanagedType.BStr)] string SourceField, [Out, MarshalAs(UnmanagedType.Interface)] out GField Field);
    }
    
    /// <summary>
    /// Interface CustomSourcePipe
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("930B0DD2-B566-11D2-BFAC-006097CA42DE")]
    public interface CustomSourcePipe
    {
        /// <summary>
        /// The getter and setter repeat the property's DispId, so both directions share one
        /// dispatch identifier.
        /// </summary>
        [DispId(1610743808)]
        string ProviderProgID
        {
            [DispId(1610743808)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(1610743808)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Definition is a VARIANT that can be read and written, and the interface places no type
        /// rule on it.
        /// </summary>
        [DispId(1610743810)]
        object Definition
        {
            [DispId(1610743810)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [DispId(1610743810)]
            [param: In]
            [param: MarshalAs(UnmanagedType.Struct)]
            set;
        }
        
        /// <summary>
        /// No setter is declared, so assigning this property from managed code does not compile.
        /// </summary>
        [DispId(1610743812)]
        GRecordset OutputRecordset
        {
            [DispId(1610743812)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
    }
    
    /// <summary>
    /// Interface CustomSourceProvider
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("E0519B11-C059-11D2-BFAE-006097CA42DE")]
    public interface CustomSourceProvider
    {
        /// <summary>
        /// The bookmark is exposed as System.Array, the same managed shape that DGMBaseTable uses
        /// for bookmarks.
        /// </summary>
        [DispId(1610743808)]
        System.Array Bookmark
        {
            [DispId(1610743808)]
            get;
        }
        
        /// <summary>
        /// EOF and BOF are read-only, so position changes only through MoveFirst, MoveLast and
        /// Move.
        /// </summary>
        [DispId(1610743809)]
        bool EOF
        {
            [DispId(1610743809)]
            get;
        }
        
        [DispId(1610743810)]
        bool BOF
        {
            [DispId(1610743810)]
            get;
        }
        
        /// <summary>
        /// A 32-bit count; the signature alone does not say whether it is exact before MoveLast.
        /// </summary>
        [DispId(1610743811)]
        int RecordCount
        {
            [DispId(1610743811)]
            get;
        }
        
        [DispId(1610743812)]
        System.Array LastModified
        {
            [DispId(1610743812)]
            get;
        }
        
        /// <summary>
        /// Receives the factory interface declared above, through which the recordset and its
        /// fields can be created, together with a definition VARIANT.
        /// </summary>
        [DispId(1610743813)]
        void SetupRecordset([In, MarshalAs(UnmanagedType.Interface)] CustomSourceObjectFactory Factory, [In, MarshalAs(UnmanagedType.Struct)] object Definition);
        
        [DispId(1610743814)]
        void MoveFirst();
        
        [DispId(1610743815)]
        void MoveLast();
        
        /// <summary>
        /// Rows is a signed int, so a negative value can be passed. StartBookmark may be omitted.
        /// </summary>
        [DispId(1610743816)]
        void Move([In] int Rows, [In, Optional, MarshalAs(UnmanagedType.Struct)] object StartBookmark);
        
        /// <summary>
        /// The field value is returned through an out VARIANT instead of a return value.
        /// </summary>
        [DispId(1610743817)]
        void GetFieldValue([In, MarshalAs(UnmanagedType.Interface)] GField Field, [MarshalAs(UnmanagedType.Struct)] out object pValue);
        
        /// <summary>
        /// Size and chunk reads go together: GetFieldChunk reads Bytes bytes starting at Offset,
        /// for example Offset 0 and Bytes 4096 for the first block.
        /// </summary>
        [DispId(1610743818)]
        void GetFieldSize([In, MarshalAs(UnmanagedType.Interface)] GField Field, out int pSize);
        
        [DispId(1610743819)]
        void GetFieldChunk([In, MarshalAs(UnmanagedType.Interface)] GField Field, [In] int Offset, [In] int Bytes, [MarshalAs(UnmanagedType.Struct)] out object pChunk);
        
        /// <summary>
        /// Both the row count argument and the result are VARIANTs, so the shape of the returned
        /// data is set by the COM side.
        /// </summary>
        [DispId(1610743820)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetRows([In, MarshalAs(UnmanagedType.Struct)] object Rows);
        
        /// <summary>
        /// Writing mirrors reading: PutFieldValue sets a whole value and AppendFieldChunk adds one
        /// chunk at a time.
        /// </summary>
        [DispId(1610743821)]
        void PutFieldValue([In, MarshalAs(UnmanagedType.Interface)] GField Field, [In, MarshalAs(UnmanagedType.Struct)] object Value);
        
        [DispId(1610743822)]
        void AppendFieldChunk([In, MarshalAs(UnmanagedType.Interface)] GField Field, [In, MarshalAs(UnmanagedType.Struct)] object Chunk);
        
        [DispId(1610743823)]
        void Close();
        
        /// <summary>
        /// AddNew, Edit, Delete, Update and CancelUpdate take no arguments and act on the
        /// provider's current record state.
        /// </summary>
        [DispId(1610743824)]
        void AddNew();
        
        [DispId(1610743825)]
        void Edit();
        
        [DispId(1610743826)]
        void Delete();
        
        [DispId(1610743827)]
        void Update();
        
        [DispId(1610743828)]
        void CancelUpdate();
        
        [DispId(1610743829)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetExtension([In, MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Like GetExtension, but scoped to one field, with the extension returned as IDispatch.
        /// </summary>
        [DispId(1610743830)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetFieldExtension([In, MarshalAs(UnmanagedType.Interface)] GField Field, [In, MarshalAs(UnmanagedType.BStr)] string Name);
    }
    
    /// <summary>
    /// Interface DGMAddFieldsPipe
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(0x10D0)))]
    [DefaultMember("FieldProviderCallback")]
    [Guid("96E481B5-BD98-11D0-8CA0-080036ADCA02")]
    public interface DGMAddFieldsPipe
    {
        
        /// <summary>
        /// AddReadOnlyField and AddReadWriteField have identical parameters. Only the four
        /// descriptors are optional, and the new field comes back through out.
        /// </summary>
        [DispId(7)]
        void AddReadOnlyField([Out, MarshalAs(UnmanagedType.Interface)] out GField NewField, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Collating, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SourceDatabase, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SourceTable, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SourceField);
        
        [DispId(8)]
        void AddReadWriteField([Out, MarshalAs(UnmanagedType.Interface)] out GField NewField, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Collating, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SourceDatabase, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SourceTable, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SourceField);
        
        [DispId(9)]
        void CriteriaChanged();
        
        /// <summary>
        /// Builds a new field from an existing input field. The bool decides whether that field's
        /// attributes are kept.
        /// </summary>
        [DispId(13)]
        void AddDelegateField([Out, MarshalAs(UnmanagedType.Interface)] out GField ppNewField, [In, MarshalAs(UnmanagedType.Interface)] GField pInputField, [In] bool vbMaintainAttributes);
        
        [DispId(14)]
        void SetFieldExtension([In, MarshalAs(UnmanagedType.Interface)] GField pAddedField, [In, MarshalAs(UnmanagedType.BStr)] string bstrName, [In, MarshalAs(UnmanagedType.IDispatch)] object pExtension);
    }
    
    /// <summary>
    /// Interface DGMBaseTable
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("52393AE2-FDDC-11D0-8CB5-080036ADCA02")]
    public interface DGMBaseTable
    {
        
        /// <summary>
        /// Count is a signed 32-bit int. Nothing in the signature rejects zero or negative values.
        /// </summary>
        [DispId(1610743819)]
        void AppendRows([In] int Count);
        
        /// <summary>
        /// The bookmark array is passed by ref yet marked In, so changes made by the callee are not
        /// meant to flow back.
        /// </summary>
        [DispId(1610743820)]
        int GetRowNumberFromBookmark([In] ref System.Array ppsach);
        
        /// <summary>
        /// Converts in the opposite direction to GetRowNumberFromBookmark, from a row number back
        /// to a bookmark array.
        /// </summary>
        [DispId(1610743821)]
        System.Array GetBookmarkFromRowNumber([In] int RowNumber);
        
        [DispId(1610743822)]
        void BroadcastChanges();
    }
    
    /// <summary>
    /// Interface DGMCustomDataPipe
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4288)))]
    [Guid("09713384-9D72-11D5-9283-0000E22B9EF0")]
    public interface DGMCustomDataPipe
    {
        
        /// <summary>
        /// For a ComImport interface, declaration order sets the vtable slots, so reordering or
        /// inserting members here breaks calls through CustomDataPipeClass.
        /// </summary>
        GFields GFields { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        GRecordset OutputRecordset { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        GField CreateField([In, Optional, MarshalAs(UnmanagedType.Struct)] object Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Size);
        
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetExtension([In, MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Matches the Import extern on CustomDataPipeClass: vInput is required and vRows is
        /// optional.
        /// </summary>
        [DispId(6)]
        void Import([In, MarshalAs(UnmanagedType.Struct)] object vInput, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vRows);
        
        [DispId(7)]
        void ClearData();
        
        [DispId(8)]
        void ClearAll();
        
        /// <summary>
        /// The same name and signature as SetFieldExtension on DGMAddFieldsPipe, but declared here
        /// under DispId 9 instead of 14.
        /// </summary>
        [DispId(9)]
        void SetFieldExtension([MarshalAs(UnmanagedType.Interface)] GField pAddedField, [MarshalAs(UnmanagedType.BStr)] string bstrName, [MarshalAs(UnmanagedType.IDispatch)] object pExtension);
    }

    #pragma warning restore CS1591
}
