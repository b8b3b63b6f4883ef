/*
 * Declares COM interop interfaces whose calls the runtime forwards across the COM boundary; no
 * member has a managed body, since each one is InternalCall. The types link only through their
 * signatures. IGMCustomFieldsService.SetupFields receives an IGMCustomField, which builds GField
 * objects, and PopulateField is handed a GField. ILocateFilterService and IAttributeFilterService
 * extend IGMCustomFilterService and repeat its members. Strings cross as BSTR, object parameters
 * marked Struct cross as VARIANT, and interface arguments cross as COM interface pointers. Each
 * Guid and the member order bind a declaration to its type-library counterpart, so any edit must
 * match that library exactly.
 */
namespace PDBPipe {
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Flags 4368 combine FDispatchable, FOleAutomation and FHidden; with no InterfaceType
    /// attribute, the runtime treats this interface as dual, so member order still fixes the vtable
    /// slots.
    /// </summary>
    [TypeLibType(((short)(4368)))]
    [Guid("097133DE-9D72-11D5-9283-0000E22B9EF0")]
    [ComImport()]
    public interface IFilterIterator
{
        /// <summary>
        /// ShowPlan returns a VARIANT, which the marshaler turns into whatever managed type matches
        /// its variant type, so callers must cast the result.
        /// </summary>
        [DispId(1)]
        object ShowPlan
{
            [return: MarshalAs(UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(((short)(64)))]
            get;}
        /// <summary>
        /// Both arguments are marshaled in and out, so the COM side can read the caller's current
        /// count and time and overwrite them in place.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        void MeasureCost([In()][Out()] ref int plCount, [In()][Out()] ref double pdTime);
    }
    
    /// <summary>
    /// InterfaceType(1) makes this an IUnknown-only interface with no IDispatch, so it is reachable
    /// only through the vtable, and inserting or reordering members shifts every later slot.
    /// </summary>
    [TypeLibType(((short)(400)))]
    [Guid("0EA687D0-1D6A-11D5-8127-0800366B0904")]
    [InterfaceType(((short)(1)))]
    [ComImport()]
    public interface IGMCustomPipeWrapper
{
        /// <summary>
        /// The argument is passed as an IDispatch pointer, so any object given here must expose
        /// IDispatch to COM, or marshaling fails.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnLoad([In()][MarshalAs(UnmanagedType.IDispatch)] object pCustomPipe);
    }
    
    /// <summary>
    /// This is an IUnknown-based callback interface with a vtable layout only, so late-bound
    /// callers cannot use it.
    /// </summary>
    [TypeLibType(((short)(400)))]
    [Guid("097133AB-9D72-11D5-9283-0000E22B9EF0")]
    [InterfaceType(((short)(1)))]
    [ComImport()]
    public interface IGMFunctionalAttributeCallback
{
        /// <summary>
        /// The functional attribute crosses as an interface pointer and the expression as a BSTR;
        /// the int result is the COM method's own return value, while a failing HRESULT surfaces as
        /// an exception.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CanHandleFunction([In()][MarshalAs(UnmanagedType.Interface)] FunctionalAttribute pDGMFunctionalAttribute, [In()][MarshalAs(UnmanagedType.BStr)] string bstrExpression);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        void ValidateChanges();
    }
    
    /// <summary>
    /// Flags 4288 mark the interface dual, dispatchable and non-extensible, so late-bound callers
    /// reach members only through the DispIds declared here.
    /// </summary>
    [TypeLibType(((short)(4288)))]
    [Guid("1D534CF6-10C3-11D4-8084-006008A495B4")]
    [ComImport()]
    public interface IGMCustomFieldsService
{
        /// <summary>
        /// ProgID is read-only and its BSTR result is freed by the marshaler after it is copied
        /// into a managed string.
        /// </summary>
        [DispId(1610743808)]
        string ProgID
        {
            [DispId(1610743808)]
            [return: MarshalAs(UnmanagedType.BStr)]
                        [MethodImpl(MethodImplOptions.InternalCall)]
                get;
        }
        
        /// <summary>
        /// OnSave and OnLoad share the ExtendedPropertySet parameter type, so the same property-set
        /// object can carry state from a save to a later load.
        /// </summary>
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool OnSave([In()][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnLoad([In()][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnClose();
        [DispId(1610743812)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ValidateInputs([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pGRecordset);
        /// <summary>
        /// SetupFields gets both recordsets plus an IGMCustomField; that field object's CreateField
        /// is the only shown way in this file to produce a new GField.
        /// </summary>
        [DispId(1610743813)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetupFields([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset, [In()][MarshalAs(UnmanagedType.Interface)] GRecordset pOutputRecordset, [In()][MarshalAs(UnmanagedType.Interface)] IGMCustomField pIGMCustomField);
        /// <summary>
        /// PopulateField receives the GField already added to the output recordset, along with the
        /// input and output recordsets.
        /// </summary>
        [DispId(1610743814)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PopulateField([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset, [In()][MarshalAs(UnmanagedType.Interface)] GRecordset pOutputRecordset, [In()][MarshalAs(UnmanagedType.Interface)] GField pAddedGField);
    }
    
    /// <summary>
    /// CreateField takes a BSTR name, a 16-bit type code and two optional VARIANTs, and returns a
    /// new GField as an interface pointer.
    /// </summary>
    [TypeLibType(((short)(4288)))]
    [Guid("1D534CF3-10C3-11D4-8084-006008A495B4")]
    [ComImport()]
    public interface IGMCustomField
{
        /// <summary>
        /// Omitting either optional argument makes the runtime pass a missing-parameter VARIANT
        /// rather than null, so the COM side can tell an absent argument from an empty one.
        /// </summary>
        [DispId(1610743808)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        GField CreateField([In()][MarshalAs(UnmanagedType.BStr)] string bstrName, [In()] short shType, [In()][Optional()][MarshalAs(UnmanagedType.Struct)] object vSubtype, [In()][Optional()][MarshalAs(UnmanagedType.Struct)] object vCoordinateSystemExtension);
    }
    
    /// <summary>
    /// Its DispIds start one past IGMCustomFieldsService's first DispId because no ProgID property
    /// is declared here; keep each DispId unchanged, since late-bound dispatch looks members up by
    /// these numbers.
    /// </summary>
    [TypeLibType(((short)(4288)))]
    [Guid("E8E18171-95FE-11D3-A2E1-006097383113")]
    [ComImport()]
    public interface IGMCustomFilterService
{
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool OnSave([In()][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnLoad([In()][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnClose();
        [DispId(1610743812)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnBeginCompletePass();
        [DispId(1610743813)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnEndCompletePass();
        [DispId(1610743814)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ValidateInputs([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
        /// <summary>
        /// EvaluateRecord receives only the input recordset, so any per-record state must come from
        /// that recordset or from the implementing object.
        /// </summary>
        [DispId(1610743815)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool EvaluateRecord([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
    }
    
    /// <summary>
    /// This callback is IUnknown-based, so its members' order defines the vtable, and all of them
    /// are hidden from type-library browsers by TypeLibFunc(64).
    /// </summary>
    [TypeLibType(((short)(400)))]
    [Guid("91973090-4E6D-11D2-BF88-006008A495B4")]
    [InterfaceType(((short)(1)))]
    [ComImport()]
    public interface IFieldDelegateCallback
{
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddNew();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CancelUpdate();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Edit();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Update();
        /// <summary>
        /// The row is selected with a 16-bit field index, so values above 32767 cannot be passed.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetRow([In()] short shFieldIndex);
        /// <summary>
        /// GetExtension returns an IDispatch object found by BSTR name, so callers have to use late
        /// binding or cast it to a known interface.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object GetExtension([In()][MarshalAs(UnmanagedType.BStr)] string bstrExtensionName);
    }
    
    /// <summary>
    /// Besides its own members, IGMProperties inherits from ExtendedPropertySet, so it can be
    /// passed wherever these interfaces take a property set.
    /// </summary>
    [TypeLibType(((short)(4176)))]
    [Guid("1FB5933B-0D14-405D-8DAD-67EE2CCA71A9")]
    [ComImport()]
    public interface IGMProperties : ExtendedPropertySet, IEnumerable
{
        /// <summary>
        /// GetValue and SetValue address properties by BSTR name and carry values as VARIANTs,
        /// while Remove takes its index as a VARIANT, so it accepts whatever key types the COM side
        /// allows.
        /// </summary>
        [DispId(1610743808)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object GetValue([In()][MarshalAs(UnmanagedType.BStr)] string PropertyName);
        [DispId(1610743809)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int SetValue([In()][MarshalAs(UnmanagedType.BStr)] string PropertyName, [In()][MarshalAs(UnmanagedType.Struct)] object Value);
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Append([In()][MarshalAs(UnmanagedType.Interface)] GMProperty pProperty);
        [DispId(1610809347)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        GMProperty Remove([In()][MarshalAs(UnmanagedType.Struct)] object index);
        /// <summary>
        /// DispId -4 is the standard new-enumerator id; the named custom marshaler wraps the
        /// returned COM enumerator as an IEnumerator, and new hides IEnumerable.GetEnumerator so
        /// foreach uses this marshaled version.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshale" +
            "r, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d" +
            "50a3a")]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// COM interop does not flatten inherited interface members into the derived vtable, so each
    /// base member is redeclared with new, keeping the same DispIds and order.
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [Guid("4A1355AB-BC2C-4D28-B2CE-2CFAFFB80716")]
    [ComImport()]
    public interface ILocateFilterService : PDBPipe.IGMCustomFilterService
{
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new bool OnSave([In()][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void OnLoad([In()][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void OnClose();
        [DispId(1610743812)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void OnBeginCompletePass();
        [DispId(1610743813)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void OnEndCompletePass();
        [DispId(1610743814)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void ValidateInputs([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
        [DispId(1610743815)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new bool EvaluateRecord([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
    }
    
    /// <summary>
    /// This is an IUnknown-based callback whose two parameterless notifications occupy the first
    /// two slots after IUnknown.
    /// </summary>
    [TypeLibType(((short)(400)))]
    [Guid("14F0B5D1-0B7B-11D1-8CBB-080036ADCA02")]
    [InterfaceType(((short)(1)))]
    [ComImport()]
    public interface IBaseTableCallback
{
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AtEOF();
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RowDeleted();
    }
    
    /// <summary>
    /// All eight callback members are hidden and IUnknown-bound, so their order here must match the
    /// COM definition slot for slot.
    /// </summary>
    [TypeLibType(((short)(400)))]
    [Guid("690891D0-271D-11D1-9757-006097383113")]
    [InterfaceType(((short)(1)))]
    [ComImport()]
    public interface IFieldProviderCallback
{
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetupRecordset();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PopulateField([In()][MarshalAs(UnmanagedType.Interface)] GField AddedField);
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ValidatePropertySet();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RecordsetClosed();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RecordsetUpdateCalled();
        /// <summary>
        /// RecordsetLoaded receives the AddFieldsPipe object itself as an interface pointer.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RecordsetLoaded([In()][MarshalAs(UnmanagedType.Interface)] AddFieldsPipe AddFieldsPipe);
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BeginCompletePass();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EndCompletePass();
    }
    
    /// <summary>
    /// The DispIds here are 6 to 9 and 14, so late binding depends on these exact numbers rather
    /// than on member position.
    /// </summary>
    [TypeLibType(((short)(4288)))]
    [Guid("53B99984-E7E7-11D4-A39A-080036872004")]
    [ComImport()]
    [DefaultMember("Value")]
    public interface IGMCustomFunctionPackage
{
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MoveNext();
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reset();
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Validate();
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Close();
        /// <summary>
        /// GetFunctionDefinition takes an int index and returns a VARIANT whose contents depend on
        /// the COM implementation.
        /// </summary>
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object GetFunctionDefinition([In()] int ActiveFunctionIndex);
    }
    
    /// <summary>
    /// Every argument of both add-field methods is an optional VARIANT, so a call with no arguments
    /// passes four missing-parameter values.
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [Guid("3DCB2383-3BF0-11D1-9211-006097383187")]
    [ComImport()]
    public interface IInMemoryRecordset
{
        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        GField AddReadOnlyField([In()][Optional()][MarshalAs(UnmanagedType.Struct)] object Collating, [In()][Optional()][MarshalAs(UnmanagedType.Struct)] object SourceDatabase, [In()][Optional()][MarshalAs(UnmanagedType.Struct)] object SourceTable, [In()][Optional()][MarshalAs(UnmanagedType.Struct)] object SourceField);
        [DispId(1610743810)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        GField AddReadWriteField([In()][Optional()][MarshalAs(UnmanagedType.Struct)] object Collating, [In()][Optional()][MarshalAs(UnmanagedType.Struct)] object SourceDatabase, [In()][Optional()][MarshalAs(UnmanagedType.Struct)] object SourceTable, [In()][Optional()][MarshalAs(UnmanagedType.Struct)] object SourceField);
    }
    
    [TypeLibType(((short)(4304)))]
    [Guid("E8E18173-95FE-11D3-A2E1-006097383113")]
    [ComImport()]
    [DefaultMember("CustomFilterService")]
    public interface IGMCustomFilterPipe
{
        /// <summary>
        /// The bookmarks cross as one VARIANT, so a set of bookmarks must be packed into something
        /// a VARIANT can hold, such as an array.
        /// </summary>
        [DispId(10)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetInitialBookmarks([In()][MarshalAs(UnmanagedType.Struct)] object vBookmarks);
    }
    
    /// <summary>
    /// This mirrors ILocateFilterService: the base members are redeclared with new under the same
    /// DispIds so that its COM vtable keeps the base layout.
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [Guid("5161EB30-D756-11D4-939F-0060973D48EE")]
    [ComImport()]
    public interface IAttributeFilterService : PDBPipe.IGMCustomFilterService
{
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new bool OnSave([In()][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void OnLoad([In()][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void OnClose();
        [DispId(1610743812)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void OnBeginCompletePass();
        [DispId(1610743813)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void OnEndCompletePass();
        [DispId(1610743814)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void ValidateInputs([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
        [DispId(1610743815)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new bool EvaluateRecord([In()][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
    }
}
