/*
 * Declares how .NET code talks to a set of COM components: ComImport interfaces and classes whose
 * calls the runtime forwards to COM objects. On each call the runtime marshals the arguments:
 * strings become BSTRs, object parameters become VARIANTs, and collections are enumerated through
 * IEnumVARIANT. No method here has a managed body, so every behaviour lives in the COM object
 * behind the runtime callable wrapper, and any state is shared by all references to that same
 * object. Binding depends on declaration order and dispatch ids, and failing HRESULTs come back as
 * exceptions except where PreserveSig is set. Events reach .NET through the source interface named
 * on the event class and a delegate with the same signature.
 */
namespace PDBPipe {
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    
    
    /// <summary>
    /// DGMCustomFunctionsService Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("0971338F-9D72-11D5-9283-0000E22B9EF0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface DGMCustomFunctionsService {
        
        /// <summary>
        /// A ComImport interface with no InterfaceTypeAttribute is treated as dual, so its members
        /// map to vtable slots in declaration order after the IDispatch slots. Inserting, removing
        /// or reordering members here makes calls land on the wrong native method. FHidden only
        /// hides a member from type-library browsers; it is still callable. A null ProgID string is
        /// passed as a null BSTR, not an empty one.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void RegisterCustomFunctionPackage([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ProgID);
        
        /// <summary>
        /// The VARIANT result is converted to object: VT_EMPTY arrives as null and VT_NULL as
        /// DBNull.Value. A caller must check for both before casting. The index is passed by value
        /// as a 32-bit int.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object Category([System.Runtime.InteropServices.InAttribute()] int lCategoryIndex);
        
        /// <summary>
        /// Takes an int in the same form as Category's index plus a second int index. The VARIANT
        /// result is converted exactly as Category's is, including the null and DBNull cases.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetFunctionInfo([System.Runtime.InteropServices.InAttribute()] int lCategoryIndex, [System.Runtime.InteropServices.InAttribute()] int lFunctionInfoIndex);
        
        /// <summary>
        /// This is the only member of this interface not marked FHidden. Both strings cross as
        /// BSTRs, and a null BSTR returned by the component arrives as a null string, so callers
        /// should not assume a non-null result.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetFunctionNameByEnglishFullName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrEnglishFullName);
        
        /// <summary>
        /// The argument is passed as an interface pointer. A wrapped COM object hands over its own
        /// pointer, a managed implementation gets a COM callable wrapper, and null passes a null
        /// pointer.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SetMCUFunctions([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] FunctionalAttribute pDGMFunctionalAttribute);
    }

    /// <summary>
    /// DGMFieldDefinition Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BA359917-A152-43B4-AE25-EE3BDC4BC076")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface DGMFieldDefinition {
        
        /// <summary>
        /// The IDispatch result is wrapped as a runtime callable wrapper. Casting it to an
        /// interface makes the runtime call QueryInterface on the object, and a failed cast throws
        /// InvalidCastException. DispId 6 must equal the component's id for late-bound calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object GetExtension([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrName);
    }
    
    /// <summary>
    /// DGMFieldDefinitions Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BA359917-A152-43B4-AE25-EE3BDC4BC075")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface DGMFieldDefinitions : System.Collections.IEnumerable {
        
        /// <summary>
        /// DispId -4 is the standard COM new-enum id. The custom marshaler wraps the component's
        /// IEnumVARIANT in a .NET IEnumerator, so foreach works on this interface. The member is
        /// redeclared with new because ComImport interfaces take no vtable slots from base .NET
        /// interfaces, so the slot must appear here in order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custom" +
            "Marshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// The name is passed as a BSTR, and the returned FieldDefinition pointer is wrapped in a
        /// runtime callable wrapper. Its COM reference is released when the wrapper is collected or
        /// when Marshal.ReleaseComObject is called on it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        FieldDefinition Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrInputName);
        
        /// <summary>
        /// PreserveSig is not set, so any failing HRESULT from the component is thrown as an
        /// exception; a void return means success is only signalled by not throwing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void Delete([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrInputName);
        
        /// <summary>
        /// Both index arguments are optional VARIANTs. To leave one out, pass Type.Missing, which
        /// travels as VT_ERROR with DISP_E_PARAMNOTFOUND. Passing null sends VT_EMPTY instead,
        /// which the component receives as a supplied value rather than an omitted one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void Move([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrInputName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vBeforeIndex, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vAfterIndex);
    }
    
    /// <summary>
    /// DGMFunctionalAttribute Interface
    /// </summary>
    [System.Reflection.DefaultMemberAttribute("Value")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("53B99983-E7E7-11D4-A39A-080036872004")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface DGMFunctionalAttribute {
        
        /// <summary>
        /// Every method of this interface returns void and lacks PreserveSig, so the runtime checks
        /// each HRESULT and throws on failure. No status flows back except through exceptions. The
        /// DispIds listed are what late-bound callers use and must match the component's.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void MoveNext();
        
        /// <summary>
        /// Any state this changes lives in the COM object, so it is seen by every reference that
        /// wraps that same object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void Reset();
        
        /// <summary>
        /// A failed check can only reach the caller as an exception, since the method returns
        /// nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void Validate();
        
        /// <summary>
        /// Takes no arguments; whatever it sets up is held inside the COM object, not in the
        /// wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void BeginItems();
        
        /// <summary>
        /// Like the other members here, it carries no data across the boundary; effects are visible
        /// only through later calls on the same object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void ProcessItem();
        
        /// <summary>
        /// Closing does not release the runtime callable wrapper; the COM reference remains until
        /// the wrapper is collected or released with Marshal.ReleaseComObject.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void Close();
        
        /// <summary>
        /// pFields is passed as IDispatch, so a managed object must be COM-visible to be given a
        /// COM callable wrapper. The group name crosses as a BSTR. The bool is marshaled as a
        /// VARIANT_BOOL, so true arrives as -1 and false as 0.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void BindInputFields([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pFields, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrGroupName, [System.Runtime.InteropServices.InAttribute()] bool bIsMultipleValues);
        
        /// <summary>
        /// Takes no arguments and returns nothing; failure is reported only by an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void UnbindAll();
        
        /// <summary>
        /// The argument becomes a VARIANT. A managed array is sent as a SAFEARRAY inside it: for
        /// example, object[] { 1, "a" } becomes VT_ARRAY|VT_VARIANT holding a VT_I4 and a VT_BSTR
        /// element.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void BindArguments([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArgumentValues);
    }
    
    /// <summary>
    /// DGMFunctionalAttributes Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("53B99982-E7E7-11D4-A39A-080036872004")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface DGMFunctionalAttributes : System.Collections.IEnumerable {
        
        /// <summary>
        /// Same enumerator mapping as DGMFieldDefinitions. DispId -4 and the IEnumVARIANT custom
        /// marshaler let foreach walk this collection, and the new redeclaration keeps the method
        /// in this interface's vtable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custom" +
            "Marshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// A managed implementation of FunctionalAttribute is passed through a COM callable
        /// wrapper; a wrapped COM object passes its own interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void Append([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] FunctionalAttribute pFunctionalAttribute);
        
        /// <summary>
        /// The index is a plain 32-bit int passed by value, unlike the VARIANT index used by the
        /// property collection's Remove.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        void Remove([System.Runtime.InteropServices.InAttribute()] int lIndex);
    }
    
    /// <summary>
    /// DGMHashArray Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("097133B1-9D72-11D5-9283-0000E22B9EF0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface DGMHashArray {
        
        /// <summary>
        /// Key and value are converted to VARIANTs according to their .NET types. For example, 5 as
        /// int becomes VT_I4, 5L becomes VT_I8, and "5" becomes VT_BSTR, so the same number given
        /// as int or as long reaches the component as different types.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SetAt([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vKey, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vValue);
        
        /// <summary>
        /// The VARIANT result is converted back to a .NET type: VT_I4 arrives as int, VT_BSTR as
        /// string, and VT_EMPTY as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetAt([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vKey);
        
        /// <summary>
        /// The bool return is marshaled as a VARIANT_BOOL. The out VARIANT is converted to object
        /// when the call returns, and an out value left as VT_EMPTY arrives as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool Lookup([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vKey, [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object pvValue);
        
        /// <summary>
        /// Returns only a VARIANT_BOOL for the key and does not fetch a value, unlike Lookup.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool LookupKey([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vKey);
        
        /// <summary>
        /// The key is converted with the same VARIANT rules as SetAt, so the .NET type used here
        /// must produce the same VARIANT type as the one used when storing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void RemoveKey([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vKey);
        
        /// <summary>
        /// Takes no arguments; failure is reported only by an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void RemoveAll();
        
        /// <summary>
        /// Returns an int of the same type as GetNext's position parameter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int GetFirst();
        
        /// <summary>
        /// All three parameters are [In, Out] refs: their current values are sent in and the
        /// component's updated values are copied back after the call. In C# each local must be
        /// assigned first; key and value may start as null, which is sent as VT_EMPTY.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void GetNext([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plPosition, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pvKey, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pvValue);
    }
    
    /// <summary>
    /// DGMIndexCachePipe Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("09713387-9D72-11D5-9283-0000E22B9EF0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface DGMIndexCachePipe {
        
        /// <summary>
        /// Name is an optional VARIANT: pass Type.Missing to omit it, since null would send
        /// VT_EMPTY as a supplied value. The result is wrapped as a GIndex interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        GIndex CreateIndex([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Name);
        
        /// <summary>
        /// This VARIANT is not optional, and the argument's .NET type decides its VARIANT type: a
        /// string is sent as VT_BSTR and an int as VT_I4.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void ActivateIndex([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vbstrIndex);
    }
    
    /// <summary>
    /// DGMRawBookmark Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("15C20020-EC04-11D4-810D-0800366B0904")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface DGMRawBookmark {
        
        /// <summary>
        /// ComAliasName records that the type library types this property as the alias
        /// PDBPipe.RAWBOOKMARK. For marshaling it is a plain 32-bit int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("PDBPipe.RAWBOOKMARK")]
        int RAWBOOKMARK {
            // The getter and setter share DispId 1, as the get and put halves of one COM property
            // do.
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
            [return: System.Runtime.InteropServices.ComAliasNameAttribute("PDBPipe.RAWBOOKMARK")]
            get;
            // The value is passed in only, as an int, under the same alias as the getter.
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.ComAliasNameAttribute("PDBPipe.RAWBOOKMARK")]
            set;
        }
    }
    
    /// <summary>
    /// DGMSchemaProjectPipe Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E1AB3320-38F8-11D1-9702-006097382A0D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface DGMSchemaProjectPipe {
        
        /// <summary>
        /// These four DispIds are consecutive and must stay equal to the component's ids, or
        /// late-bound calls reach the wrong member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743811)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void EnableSchemaChanges();
        
        /// <summary>
        /// Takes no arguments; failure is reported only by an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743812)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void DisableSchemaChanges();
        
        /// <summary>
        /// The field name is passed as a BSTR; a null string sends a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743813)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void AppendInputField([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string InputField);
        
        /// <summary>
        /// The GField argument is passed as an interface pointer, so it must be an object that can
        /// supply that interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743814)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void MakeOutputFieldReadOnly([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GField OutputField);
    }
    
    /// <summary>
    /// DGMSchemaProjectionPipe Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BA359917-A152-43B4-AE25-EE3BDC4BC073")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface DGMSchemaProjectionPipe {
        
        /// <summary>
        /// Same signature and DispId as DGMFieldDefinition.GetExtension. The IDispatch result is
        /// wrapped, and casting it triggers QueryInterface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object GetExtension([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrName);
    }
    
    /// <summary>
    /// DateTimeFunctionsClass Class
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Reflection.DefaultMemberAttribute("Value")]
    [System.Runtime.InteropServices.GuidAttribute("75AF7874-4EE9-11D5-A406-080036872004")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public class DateTimeFunctionsClass : IGMCustomFunctionPackage, DateTimeFunctions {
        
        /// <summary>
        /// Constructing this ComImport class makes the runtime create the COM object registered
        /// under its Guid. ClassInterfaceType.None means no class interface is generated. Each
        /// extern method has no managed body, and a call goes to the COM object's implementation of
        /// the matching member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern void MoveNext();
        
        /// <summary>
        /// Forwards to the COM object; any state it resets is held there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void Reset();
        
        /// <summary>
        /// A failing HRESULT surfaces as an exception, since the method returns void.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern void Validate();
        
        /// <summary>
        /// Does not release the runtime callable wrapper itself; that happens on collection or
        /// through Marshal.ReleaseComObject.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern void Close();
        
        /// <summary>
        /// The int is passed by value, and the VARIANT result arrives as object with VT_EMPTY as
        /// null and VT_NULL as DBNull.Value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetFunctionDefinition([System.Runtime.InteropServices.InAttribute()] int ActiveFunctionIndex);
    }
    
    /// <summary>
    /// Equijoin constants
    /// </summary>
    public abstract class EquijoinConstants {
        
        /// <summary>
        /// The class is abstract, so it cannot be created directly and only holds constants. Const
        /// values are copied into calling assemblies at compile time, so changing one requires
        /// those callers to be rebuilt.
        /// </summary>
        public const int gmejpInner = 1;
        
        /// <summary>
        /// Passed to COM as a plain int, with no enum type checking.
        /// </summary>
        public const int gmejpLeftOuter = 2;
        
        public const int gmejpRightOuter = 3;
        
        /// <summary>
        /// Nothing ties these ints to the COM side except their values, so they must stay equal to
        /// what the component expects.
        /// </summary>
        public const int gmejpFullOuter = 4;
        
        /// <summary>
        /// The five values run from 1 to 5 with no gaps and no zero entry, so a default int of 0
        /// matches none of them.
        /// </summary>
        public const int gmejpUnion = 5;
    }
    
    /// <summary>
    /// EqualityExtension Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("31A3EE61-4730-11D0-8F97-080036ADCA02")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface EqualityExtension {
        
        /// <summary>
        /// The BSTR result arrives as a string; a null BSTR arrives as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743808)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetComparisonKey();
        
        /// <summary>
        /// The result is typed as System.Array rather than a typed array, so read it with Array
        /// members such as GetLength, GetLowerBound and GetValue, which work whatever its rank and
        /// bounds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743809)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        System.Array GetBookmarkFromComparisonKey([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ComparisonKey);
    }
    
    /// <summary>
    /// ExtendedPropertySet Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F6CDD900-2AD4-11D0-8C0C-00409541F7A2")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface ExtendedPropertySet {
        
        /// <summary>
        /// The property name is sent as a BSTR. The VARIANT result becomes object, with VT_EMPTY as
        /// null and VT_NULL as DBNull.Value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743808)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetValue([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string PropertyName);
        
        /// <summary>
        /// The int is the method's return value, separate from the HRESULT, which the runtime has
        /// already checked and turned into an exception on failure.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743809)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int SetValue([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string PropertyName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
    }
    
    /// <summary>
    /// ExtendedPropertySetEvents Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("3A15CDA0-440A-11D1-9811-0060972D9DB7")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface ExtendedPropertySetEvents {
        
        /// <summary>
        /// PreserveSig tells the marshaler to use this signature as written instead of mapping a
        /// returned HRESULT to an exception. ChangeType is a 16-bit short.
        /// </summary>
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        void Change([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string PropertyName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object PropertyValue, [System.Runtime.InteropServices.InAttribute()] short ChangeType);
    }
    
    /// <summary>
    /// Delegate provided for binding events to event handlers
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void ExtendedPropertySetEvents_ChangeEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string PropertyName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object PropertyValue, [System.Runtime.InteropServices.InAttribute()] short ChangeType);
    
    /// <summary>
    /// ExtendedPropertySetWithEventsClass Class
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("3A15CDA1-440A-11D1-9811-0060972D9DB7")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("PDBPipe.ExtendedPropertySetEvents\0\0")]
    public class ExtendedPropertySetWithEventsClass : IGMProperties, ExtendedPropertySetWithEvents, ExtendedPropertySetEvents_Event, System.Collections.IEnumerable {
        
        /// <summary>
        /// The ComSourceInterfaces string lists source interface names separated by a null
        /// character and ends with two nulls, here naming one interface. Event handlers use
        /// ExtendedPropertySetEvents_ChangeEventHandler, whose parameters match Change one for one.
        /// Like the other ComImport classes, its extern methods run in the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743808)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetValue([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string PropertyName);
        
        /// <summary>
        /// Same mapping as ExtendedPropertySet.SetValue: the int is the method's return value, and
        /// the HRESULT has already been checked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743809)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern int SetValue([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string PropertyName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// The GMProperty argument is passed as an interface pointer; a managed implementation gets
        /// a COM callable wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        public virtual extern void Append([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GMProperty pProperty);
        
        /// <summary>
        /// The index is a VARIANT, so the argument's .NET type decides what the component receives;
        /// for example, an int is sent as VT_I4 and a string as VT_BSTR. The removed item comes
        /// back as a wrapped GMProperty.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern GMProperty Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object index);
        
        /// <summary>
        /// Because the class itself implements IEnumerable with this method, foreach works directly
        /// on an instance. The custom marshaler turns the COM IEnumVARIANT at DispId -4 into an
        /// IEnumerator.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custom" +
            "Marshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// FieldDefinitionClass Class
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BA359917-A152-43B4-AE25-EE3BDC4BC077")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class FieldDefinitionClass : DGMFieldDefinition, FieldDefinition {
        
        /// <summary>
        /// Constructing this class makes the runtime create the COM object by its Guid.
        /// GetExtension forwards there with the same DispId and IDispatch result as the
        /// DGMFieldDefinition interface it implements.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object GetExtension([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrName);
    }
}
