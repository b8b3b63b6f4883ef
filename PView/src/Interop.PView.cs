/*
 * Declares managed views of COM types so .NET code can create and call native view objects: color
 * scheme and displayed-object collections, a located-object collection, geometry and style
 * objects, symbol file queries, and legend entry controls with their change callback and event
 * sink. No member here has a managed body; the runtime supplies each one, so every call crosses
 * into the COM server. Dispatch-only interfaces match members to the server by DispId.
 * Vtable-bound interfaces match members by their position in the declaration. The delegate types
 * at the end copy the parameter lists of the legend entry event methods one for one.
 */
namespace PView {
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    
    
    /// <summary>
    /// Because the class is ComImport, new ColorSchemesClass() makes the runtime create the COM
    /// object registered under this GUID. ClassInterfaceType.None means no class interface is
    /// produced, so clients reach its members through _DGMColorSchemes, ColorSchemes or
    /// IEnumerable.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("2924A571-365A-11D0-A5F7-080036534602")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ColorSchemesClass : _DGMColorSchemes, ColorSchemes, IEnumerable {
        
        /// <summary>
        /// The scheme is sent as a COM interface pointer and marshaled In only, so the caller's
        /// reference is never replaced. The DispId must equal the server's, since a dispatch lookup
        /// uses that number alone.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743810)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Append([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ColorScheme ColorScheme);
        
        /// <summary>
        /// The index is marshaled as a VARIANT (UnmanagedType.Struct), so any value a VARIANT can
        /// hold may be passed; a boxed int 1, for example, travels as VT_I4. Which kinds and which
        /// base the server accepts is decided on the server side. The result comes back as a
        /// ColorScheme interface wrapped for managed use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743811)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern ColorScheme Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object index);
        
        /// <summary>
        /// DispId -4 is the standard COM id for a collection's enumerator.
        /// EnumeratorToEnumVariantMarshaler turns the server's IEnumVARIANT into a .NET
        /// IEnumerator, which lets foreach walk the collection. The marshaler is named by its full
        /// assembly name, so that assembly must be loadable at run time or marshaling fails on the
        /// call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, C" +
            "ustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a" +
            "3a")]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// No InterfaceType attribute is given, so the runtime treats this as a dual interface and
    /// calls members through vtable slots. Their declaration order must therefore match the
    /// server's slot order. Inserting or reordering a member would shift every later call onto the
    /// wrong slot.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(4288)))]
    [System.Runtime.InteropServices.GuidAttribute("63CB74B2-B0F7-11CF-99A2-08003601E42C")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface GeometryObject : _DGMObject {
        
        /// <summary>
        /// The other object is taken as an IDispatch pointer, and the server's answer is returned
        /// as bool. Its DispId lies in a different range from the remaining members, which start at
        /// 1610809344. It must stay ahead of them because this interface is bound by slot.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743808)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool IsEqual([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Object);
        
        /// <summary>
        /// The three read-only properties that follow (Recordset, Bookmark, GeometryFieldName) have
        /// the same types as the three values _SetDatabaseInformation takes. Within this interface,
        /// that method is the only member that supplies them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        GDO.GRecordset Recordset {
            [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
        }
        
        /// <summary>
        /// Typed as System.Array, so the bookmark arrives as a SAFEARRAY converted to a managed
        /// array whose element type and rank come from the server. Read Rank and Length instead of
        /// assuming a shape.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        System.Array Bookmark {
            [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
        }
        
        /// <summary>
        /// Returned as a BSTR, which the marshaler copies into a managed string and then frees; the
        /// caller owns only the managed copy.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        string GeometryFieldName {
            [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
        }
        
        /// <summary>
        /// The three coordinates are passed by value. GetLocatePoint reads a point back through
        /// three out parameters in the same x, y, z order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void SetLocatePoint([System.Runtime.InteropServices.InAttribute()] double x, [System.Runtime.InteropServices.InAttribute()] double y, [System.Runtime.InteropServices.InAttribute()] double z);
        
        /// <summary>
        /// The out values are filled by the call. A failing HRESULT surfaces as an exception rather
        /// than as zeros in x, y and z.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void GetLocatePoint(out double x, out double y, out double z);
        
        /// <summary>
        /// Supplies the recordset, bookmark and field name in one call, the reverse of
        /// _GetDatabaseInformation. Bookmark is passed by reference as a SAFEARRAY even though it
        /// is marked In, so the caller must hold the array in a variable. The field name goes as a
        /// BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(1)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void _SetDatabaseInformation([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] GDO.GRecordset pGRecordset, [System.Runtime.InteropServices.InAttribute()] ref System.Array Bookmark, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string GeometryFieldName);
        
        /// <summary>
        /// Returns all three values together through out parameters, so one call replaces three
        /// property reads. The recordset comes back as an interface pointer and the name as a BSTR
        /// copied into a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(1)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void _GetDatabaseInformation([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] out GDO.GRecordset ppGRecordset, out System.Array Bookmark, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] out string pGeometryFieldName);
        
        /// <summary>
        /// The geometry type comes back as a string, not an enum, so callers compare text. The set
        /// of possible values is defined by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        string Type {
            [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
        }
    }
    
    /// <summary>
    /// Dispatch-only: every call goes through IDispatch.Invoke with the member's DispId, so the
    /// DispId values, not the declaration order, tie each member to the server. DefaultMember names
    /// Item for languages that honor it. In C#, Item is a plain method and is called as
    /// Item(index).
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(4240)))]
    [System.Reflection.DefaultMemberAttribute("Item")]
    [System.Runtime.InteropServices.GuidAttribute("228F0585-9EC6-11CF-9E47-08003601E012")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface DGMLocatedObjectsCollection : IEnumerable {
        
        /// <summary>
        /// DispId 0 is the COM default-value id, matching the DefaultMember attribute on the
        /// interface. The index travels as a VARIANT and the result returns as IDispatch, so cast
        /// it to the expected interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        object Item([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object index);

        /// <summary>
        /// Read-only. A loop over Item from 0 to Count-1 or from 1 to Count depends on the server's
        /// index base, which nothing here fixes. A foreach through GetEnumerator avoids choosing
        /// one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int Count {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.InteropServices.PreserveSigAttribute()]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
        }

        /// <summary>
        /// Add and Delete take the object itself as IDispatch, whereas Item looks objects up by a
        /// VARIANT index.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pObject);

        /// <summary>
        /// Takes the same IDispatch form as Add, so an object obtained from Item can be passed
        /// straight back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Delete([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pObject);

        /// <summary>
        /// Takes no arguments and replaces a Delete call per element. MaxNumOfObjects is a separate
        /// property and is not affected by the call signature here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Clear();

        /// <summary>
        /// Returns the answer as the method's bool result, whereas DisplayedObjectsClass.IsMember
        /// hands it back through an out parameter. Code moved between the two must switch forms.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool IsMember([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pObject);

        /// <summary>
        /// Uses the same enumerator bridge as ColorSchemesClass.GetEnumerator. This interface
        /// extends IEnumerable itself, so any object cast to DGMLocatedObjectsCollection can be
        /// used directly in foreach.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, C" +
            "ustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a" +
            "3a")]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        IEnumerator GetEnumerator();

        /// <summary>
        /// Readable and writable under the single DispId 6. Invoke tells get and set apart by its
        /// property-get and property-put flags, not by separate ids. The setter's value is
        /// marshaled In only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        int MaxNumOfObjects {
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [System.Runtime.InteropServices.PreserveSigAttribute()]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [System.Runtime.InteropServices.PreserveSigAttribute()]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }
    
    /// <summary>
    /// A ComImport class reached only through _DGMDisplayedObjects, DisplayedObjects and
    /// IEnumerable, since no class interface is produced. new asks the runtime to create the COM
    /// object registered under its GUID.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(18)))]
    [System.Runtime.InteropServices.GuidAttribute("3AA0B340-C86F-11CF-AF3A-08003601DC84")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class DisplayedObjectsClass : _DGMDisplayedObjects, DisplayedObjects, IEnumerable {
        /// <summary>
        /// No setter is declared, so among the members shown, the collection size changes only
        /// through Add, Remove and Clear.
        /// </summary>
        public virtual extern int Count { get; }
        
        /// <summary>
        /// Takes a single 32-bit int. How a color is packed into it is decided by the server, so
        /// pass a value in the server's own color format.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void SetDisplayColor([System.Runtime.InteropServices.InAttribute()] int displayColor);
        
        /// <summary>
        /// Same VARIANT index and IDispatch result as DGMLocatedObjectsCollection.Item, so code
        /// written for one fits the other, though the DispIds differ (2 here, 0 there).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern object Item([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object index);
        
        /// <summary>
        /// The object goes In as IDispatch, the same form Item returns, so an item read from one
        /// collection can be added here without conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pGMObject);
        
        /// <summary>
        /// Removes by object rather than by index and returns nothing. ColorSchemesClass.Remove, by
        /// contrast, takes a VARIANT index and returns a ColorScheme.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pGMObject);
        
        /// <summary>
        /// Takes no arguments and returns nothing. Because the HRESULT is translated, any failure
        /// arrives as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Clear();
        
        /// <summary>
        /// The result arrives in pMember rather than as a return value, so call it as IsMember(obj,
        /// out bool found).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void IsMember([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pGMObject, out bool pMember);
        
        /// <summary>
        /// Fills two three-coordinate points, x1, y1, z1 and x2, y2, z2, through six out
        /// parameters. All six variables must be supplied even when only x and y are wanted.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void GetRange(out double x1, out double y1, out double z1, out double x2, out double y2, out double z2);
        
        /// <summary>
        /// Same DispId -4 and enumerator marshaler as the other collections. foreach over a
        /// DisplayedObjectsClass reaches it through the class's IEnumerable implementation.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(1)))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, C" +
            "ustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a" +
            "3a")]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// A dual interface extending _DGMStyleBase with the single member Copy. As with
    /// GeometryObject, members are called by vtable slot, so nothing may be inserted ahead of Copy.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(4304)))]
    [System.Runtime.InteropServices.GuidAttribute("20D3F100-1AA1-11D2-98EF-0060972D9DB7")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface DGMLinearStyle2 : _DGMStyleBase {
        
        /// <summary>
        /// pNewStyle is marshaled both In and Out as IDispatch, so the callee may put a different
        /// reference into the caller's variable. After the call, read the variable again rather
        /// than keeping the object passed in.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743809)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Copy([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] ref object pNewStyle);
    }
    
    /// <summary>
    /// Values start at 1, so default(DisplayModeConstants) is 0 and names no member. A field left
    /// unset therefore holds a value this enum does not define.
    /// </summary>
    public enum DisplayModeConstants {
        
        dgmDisplayMode_Automatic = 1,
        
        dgmDisplayMode_Off = 2,
        
        dgmDisplayMode_Zoom = 3,
    }
    
    /// <summary>
    /// Abstract so it cannot be instantiated; it only holds constants. Because they are const,
    /// their values are copied into each calling assembly at build time. A change here reaches
    /// callers only after they are rebuilt.
    /// </summary>
    public abstract class DisplayScaleConstants {
        
        /// <summary>
        /// Together with the maximum below, this gives the closed range 1 to 1000000000, nine
        /// powers of ten. A scale s is inside it when 1 &lt;= s &lt;= 1e9; for example, 2500 passes
        /// and 0.5 does not.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute(((System.Int16)(64)))]
        public const double gmlMinimumDisplayScale = 1;
        
        /// <summary>
        /// 1000000000 is exactly representable as a double, so comparisons against this bound with
        /// &lt;= or == are exact.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute(((System.Int16)(64)))]
        public const double gmlMaximumDisplayScale = 1000000000;
    }
    
    /// <summary>
    /// A ComImport class reached through _DGMHandleStyle and HandleStyle, with Copy as its only
    /// declared member. new creates the COM object registered under its GUID.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3FD99C48-1D62-11D0-99B7-08003601E42C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(18)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class HandleStyleClass : _DGMHandleStyle, HandleStyle {
        
        /// <summary>
        /// Same In/Out IDispatch contract as DGMLinearStyle2.Copy: the caller's variable may be
        /// replaced by the callee, so reread it after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743809)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Copy([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] ref object pNewStyle);
    }
    
    /// <summary>
    /// A dual interface without a base. Calls go by vtable slot, so GetSymbolDescription must stay
    /// declared before GetSymbolParameters.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("0971349E-9D72-11D5-9283-0000E22B9EF0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(4304)))]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface DGMSymbolFileProperties {
        
        /// <summary>
        /// Both methods take the symbol name as a BSTR. Here the description returns as a BSTR that
        /// the marshaler copies into a managed string and frees.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        string GetSymbolDescription([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrSymbolName);

        /// <summary>
        /// Returns a VARIANT as object, so the managed type depends on what the server stores in
        /// it. It may be an array, a number, or null for an empty VARIANT, so check the type before
        /// casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        object GetSymbolParameters([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrSymbolName);
    }
    /// <summary>
    /// IUnknown-only, with no dispatch support, so Initialize is bound purely by vtable slot and
    /// cannot be reached through IDispatch late binding.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("B304C34E-08AF-4B4E-8D32-B212E0361F62")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(144)))]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface IGMLegendEntries {
        
        /// <summary>
        /// Takes the parent object as IDispatch and a 16-bit type code passed by value, so the code
        /// must fit in -32768 to 32767.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pdispParent, short shType);
    }
    
    /// <summary>
    /// A one-method IUnknown interface that managed code can implement and assign to
    /// IGMLegendEntryDefinitionControl.Listener. The COM side then calls the managed object through
    /// a callable wrapper the runtime creates for it.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("09713485-9D72-11D5-9283-0000E22B9EF0")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(144)))]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface IGMChangeCallback {
        
        /// <summary>
        /// Takes and returns nothing, so an implementer learns only that a change happened and must
        /// query the control for any details.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Change();
    }
    
    /// <summary>
    /// A dual interface, so members bind by vtable slot in declaration order. Each property with
    /// both get and set occupies two consecutive slots, so its accessors must stay in place.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("9DE29BAF-F688-402A-BFCE-300EBE417E97")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(4304)))]
    public interface IGMLegendEntryDefinitionControl {

        /// <summary>
        /// Holds an IGMChangeCallback. Setting it passes the implementer as an interface pointer;
        /// reading it returns whatever the server stored, wrapped for managed use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        IGMChangeCallback Listener {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            set;
        }

        /// <summary>
        /// Property and type share the name LegendEntry. In the declaration the name is the type;
        /// on an instance it is the property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        LegendEntry LegendEntry {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            set;
        }

        /// <summary>
        /// Takes no arguments and returns nothing, so failure is reported only through an
        /// exception. Validate is a separate call with its own bool result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Apply();

        /// <summary>
        /// RestoreDefaults and StoreDefaults share one signature: a root preference path as a BSTR
        /// and a preference set as IDispatch. The same pair of arguments fits both calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void RestoreDefaults([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrRootPreference, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object objPreferenceSet);

        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void StoreDefaults([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrRootPreference, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object objPreferenceSet);

        /// <summary>
        /// Typed as object and marshaled as IDispatch rather than as the ColorSchemes interface, so
        /// callers cast the result themselves. What it holds is decided by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        object ColorSchemes {
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            set;
        }

        /// <summary>
        /// Also passed as a bare IDispatch object, so nothing in this declaration fixes its type;
        /// cast it after reading.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        object StyleFolder {
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            set;
        }

        /// <summary>
        /// Returns bool directly. A failing HRESULT still surfaces as an exception rather than as
        /// false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool Validate();
    }
    
    /// <summary>
    /// An IUnknown-only event interface whose eight methods a sink implements, bound by vtable slot
    /// in declaration order. Each Before method receives a ref bool it may set to true to ask for
    /// cancellation. The matching After method receives a cancel flag by value.
    /// </summary>
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.GuidAttribute("0AFFE16B-3209-4D7E-858C-8900359AF5FB")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(128)))]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface IGMLegendEntryEvents {
        
        /// <summary>
        /// Carries the target collection and index, while AfterAppend gets only the entry and the
        /// flag. A sink that needs the index afterward must keep it from this call.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void BeforeAppend([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntries pDGMLegendEntries, int lIndex, ref bool pvbCancel);
        
        /// <summary>
        /// Receives only the entry and the cancel flag. The collection and index are delivered
        /// later, to AfterRemove.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void BeforeRemove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, ref bool pvbCancel);
        
        /// <summary>
        /// Same shape as BeforeAppend: entry, collection, index and a ref cancel flag. AfterMove
        /// receives the collection and index again.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void BeforeMove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntries pDGMLegendEntries, int lIndex, ref bool pvbCancel);
        
        /// <summary>
        /// shChangeType is a 16-bit code whose meanings are not defined here. AfterChange takes a
        /// code of the same type.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void BeforeChange([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, short shChangeType, ref bool pvbCancel);
        
        /// <summary>
        /// vbCancel arrives by value, so assigning to it inside the sink has no effect on the
        /// caller.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void AfterAppend([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, bool vbCancel);
        
        /// <summary>
        /// Unlike BeforeRemove, this receives the collection and index along with the entry.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void AfterRemove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntries pDGMLegendEntries, int lIndex, bool vbCancel);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void AfterMove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntries pDGMLegendEntries, int lIndex, bool vbCancel);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Int16)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void AfterChange([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, short shChangeType, bool vbCancel);
    }
    
    /// <summary>
    /// Each delegate below copies the parameter list of one IGMLegendEntryEvents method, and
    /// ComVisible(false) keeps it out of what COM sees. In this After handler, vbCancel is by
    /// value.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IGMLegendEntryEvents_AfterAppendEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, bool vbCancel);

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IGMLegendEntryEvents_AfterChangeEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, short shChangeType, bool vbCancel);

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IGMLegendEntryEvents_AfterMoveEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntries pDGMLegendEntries, int lIndex, bool vbCancel);

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IGMLegendEntryEvents_AfterRemoveEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntries pDGMLegendEntries, int lIndex, bool vbCancel);

    /// <summary>
    /// pvbCancel is ref, so a multicast chain shares the flag. With handlers A then B, if A sets it
    /// to true, B starts from true and may set it back to false; the value left by the last handler
    /// is what returns.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IGMLegendEntryEvents_BeforeAppendEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntries pDGMLegendEntries, int lIndex, ref bool pvbCancel);

    /// <summary>
    /// Same shared ref flag as the BeforeAppend handler. shChangeType is passed through unchanged
    /// as a short.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IGMLegendEntryEvents_BeforeChangeEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, short shChangeType, ref bool pvbCancel);

    /// <summary>
    /// Mirrors BeforeMove; collection and index arrive by value, and only pvbCancel can be changed
    /// by a handler.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IGMLegendEntryEvents_BeforeMoveEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntries pDGMLegendEntries, int lIndex, ref bool pvbCancel);

    /// <summary>
    /// Mirrors BeforeRemove, with only the entry and the ref cancel flag. The collection and index
    /// reach AfterRemove handlers instead.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IGMLegendEntryEvents_BeforeRemoveEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] LegendEntry pDGMLegendEntry, ref bool pvbCancel);
}
