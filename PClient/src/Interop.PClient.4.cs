#pragma warning disable 1591

namespace PClient
{
    /// <summary>
    /// Managed calls on this interface go through the native vtable in declared order, so
    /// reordering, inserting or removing a member would make callers reach the wrong native
    /// function, while late-bound callers reach members by their DispIds instead. Its first eleven
    /// members and their DispIds match IGMPrint one for one; only the final DispId 1 member
    /// differs.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("79455180-A9A2-11CF-9C88-08003601E60F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4176)))]
    public interface IGMPageSetup
    {
        
        /// <summary>
        /// Both arguments are marshaled as IDispatch pointers, and a null argument crosses as a
        /// null pointer. The DispIds of the lifecycle members step by 4 from here (1610809376,
        /// 1610809380, 1610809384 and so on), and late-bound callers depend on these exact values.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809376)]
        void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theApplication, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theViewListener);
        
        /// <summary>
        /// No PreserveSig is set, so a failing HRESULT from the native side is turned into a
        /// managed exception such as COMException rather than returned; the same holds for every
        /// member of this interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809380)]
        void Activate();
        
        /// <summary>
        /// The bool is the native method's return output, not its HRESULT, so a native failure
        /// throws instead of yielding false.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809384)]
        bool CanDeactivate([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pViewWindow);
        
        /// <summary>
        /// Like CanDeactivate, a false result means the native side answered no, while a failure
        /// surfaces as an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809388)]
        bool CanEnable();
        
        /// <summary>
        /// Same return convention as CanEnable; the two are separate native members with DispIds 4
        /// apart.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809392)]
        bool CanActivate();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809396)]
        void Deactivate();
        
        /// <summary>
        /// The view is passed as an IDispatch pointer; the interface holds no state of its own, so
        /// any record of added views lives in the native object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809400)]
        void AddView([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theView);
        
        /// <summary>
        /// Takes the same kind of IDispatch view argument as AddView.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809404)]
        void RemoveView([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theView);
        
        /// <summary>
        /// Acts on a single view passed as IDispatch; RestoreEvents takes the same argument shape.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809408)]
        void IgnoreEvents([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theView);
        
        /// <summary>
        /// DispId 1610809412, 4 above IgnoreEvents, matching the numbering on IGMPrint.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809412)]
        void RestoreEvents([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theView);
        
        /// <summary>
        /// Last lifecycle member, with the highest DispId of the set at 1610809416.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809416)]
        void Terminate();
        
        /// <summary>
        /// The only member with a small DispId (1). Its inputs, in order, are the map view, the
        /// preference set, the application name, the help file name and the pUOM object; null
        /// strings cross as null BSTRs. IGMPrint.Print puts appName before the preference set and
        /// has no pUOM, so argument lists cannot be copied between the two calls by position.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void PageSetup([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMapView, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pDispPrefSet, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string appName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string helpFileName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pUOM);
    }
    
    /// <summary>
    /// A separate COM interface with its own GUID: casting a native object reference to it succeeds
    /// only if that object answers QueryInterface for this GUID, even if it already works as
    /// IGMPageSetup. Its members up to Terminate repeat IGMPageSetup's signatures and DispIds.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("0C825B56-AFFB-11CF-9C92-08003601E60F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4176)))]
    public interface IGMPrint
    {
        
        /// <summary>
        /// Mirrors IGMPageSetup.Initialize, including DispId 1610809376 and the IDispatch
        /// marshaling of both arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809376)]
        void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theApplication, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theViewListener);
        
        /// <summary>
        /// As on IGMPageSetup, a failing HRESULT throws because PreserveSig is absent.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809380)]
        void Activate();
        
        /// <summary>
        /// The bool is the return output, not the HRESULT; a native failure throws instead of
        /// returning false.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809384)]
        bool CanDeactivate([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pViewWindow);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809388)]
        bool CanEnable();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809392)]
        bool CanActivate();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809396)]
        void Deactivate();
        
        /// <summary>
        /// Same IDispatch view argument and DispId as IGMPageSetup.AddView.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809400)]
        void AddView([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theView);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809404)]
        void RemoveView([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theView);
        
        /// <summary>
        /// Same shape and DispId as IGMPageSetup.IgnoreEvents; RestoreEvents below pairs with it
        /// the same way.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809408)]
        void IgnoreEvents([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theView);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809412)]
        void RestoreEvents([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object theView);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1610809416)]
        void Terminate();
        
        /// <summary>
        /// DispId 1, like PageSetup, but the order is map view, application name, preference set,
        /// help file name. Because the second parameter is a string, passing the preference object
        /// there does not compile, which catches an order mix-up carried over from PageSetup.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void Print([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMapView, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string appName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pDispPrefSet, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string helpFileName);
    }
    
    /// <summary>
    /// Also derives from ExtendedPropertySet and IEnumerable, so a managed foreach over it calls
    /// GetEnumerator below. Names travel as BSTRs and values as VARIANTs, so the managed side sees
    /// values as object and must cast them to the type it expects.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("1FB5933B-0D14-405D-8DAD-67EE2CCA71A9")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4176)))]
    public interface IGMProperties : ExtendedPropertySet, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// The VARIANT result is unpacked into a managed object: numbers and booleans arrive boxed,
        /// strings as string, COM objects as wrappers, and an empty VARIANT as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743808)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetValue([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PropertyName);
        
        /// <summary>
        /// The int is the native return output, not an HRESULT, since PreserveSig is absent and a
        /// failing HRESULT throws. The value is packed into a VARIANT from its managed type; for
        /// example an int becomes VT_I4, a double VT_R8 and a string a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743809)]
        int SetValue([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string PropertyName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Value);
        
        /// <summary>
        /// The argument is marshaled as the GMProperty interface itself, not as IDispatch or
        /// IUnknown, so it must be an object implementing that interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        void Append([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] GMProperty pProperty);
        
        /// <summary>
        /// index travels as a VARIANT, so any value convertible to one is passed through for the
        /// native side to interpret; the result comes back as a GMProperty interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        GMProperty Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object index);
        
        /// <summary>
        /// DispId -4 is the COM standard enumerator ID (DISPID_NEWENUM). The framework's
        /// EnumeratorToEnumVariantMarshaler wraps the native IEnumVARIANT as an IEnumerator; its
        /// assembly-qualified type name is one string split with + across lines, and any change to
        /// it stops the runtime from loading the marshaler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, " +
            "CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50" +
            "a3a")]
        System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Unlike the interfaces above, its members declare no DispIds, so managed code reaches them
    /// only by vtable slot in declared order, and the five members must keep this order. Coordinate
    /// systems are registered under int ids that the caller supplies and are later referred to by
    /// those ids.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("0F59634B-4BBC-11D1-BAAB-080036DB0B03")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(16)))]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(((short)(1)))]
    public interface IGMTransformGeometry
    {
        
        /// <summary>
        /// Passes an int id and a BSTR file name; GetCoordSystem and GetCoordSystemTransform take
        /// ids from this same space.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddCoordSystemByFileName([System.Runtime.InteropServices.InAttribute()] int pCSUserId, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string pCSFName);
        
        /// <summary>
        /// Same id role as AddCoordSystemByFileName, but supplies an object implementing
        /// PCSS.IGMCoordSystem in place of a file name.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddCoordSystemByObject([System.Runtime.InteropServices.InAttribute()] int pCSUserId, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] PCSS.IGMCoordSystem pCSObject);
        
        /// <summary>
        /// Looks up by the int id used at registration and returns a PCSS.IGMCoordSystem interface
        /// pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        PCSS.IGMCoordSystem GetCoordSystem([System.Runtime.InteropServices.InAttribute()] int pCSUserId);
        
        /// <summary>
        /// Takes a source id and a target id and returns a bare IUnknown object, the same
        /// marshaling TransformGeometry expects for its first argument, so the result can be passed
        /// straight there; as an object it offers no members without a further cast.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IUnknown)]
        object GetCoordSystemTransform([System.Runtime.InteropServices.InAttribute()] int pFromCSUserId, [System.Runtime.InteropServices.InAttribute()] int pToCSUserId);
        
        /// <summary>
        /// pGeometry is an In/Out VARIANT passed by ref: its current value is sent in, and whatever
        /// the native method leaves in the VARIANT is copied back into the same variable, which may
        /// replace the caller's reference. For example, after object g = geom;
        /// t.TransformGeometry(path, ref g); the result is read from g, not geom.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void TransformGeometry([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pCoordSysTransformPathToUse, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pGeometry);
    }
    
    /// <summary>
    /// As a ComImport class, new MeasurementDisplayClass() asks COM to create the registered class
    /// with this GUID and throws COMException if it is not registered. ClassInterfaceType.None
    /// means no class interface is generated. All nine methods use PreserveSig, so unlike the
    /// interfaces above they return the raw HRESULT as an int, and a failing result is returned
    /// rather than thrown.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("118B50E5-4489-11D0-A1C9-08003601D502")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(18)))]
    public class MeasurementDisplayClass : IGMMeasurementDisplay2, MeasurementDisplay
    {
        /// <summary>
        /// Under the HRESULT convention 0 means success and a negative value means failure, so
        /// callers must test it, e.g. if (d.Show() &lt; 0); Marshal.ThrowExceptionForHR can turn
        /// such a value into an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern int Show();
        
        /// <summary>
        /// DispIds in this class run from 11 to 19 in declared order and must match the native type
        /// library for late-bound callers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual extern int Hide();
        
        /// <summary>
        /// Returns an HRESULT like Show; a failure here is silent unless the caller checks the
        /// value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual extern int EndGeometry();
        
        /// <summary>
        /// Returns an HRESULT; a negative value means the native side reported failure.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern int StartGeometry();
        
        /// <summary>
        /// Returns an HRESULT like the other members; no exception is raised on failure.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern int ProcessBackup();
        
        /// <summary>
        /// The click position crosses as a PBasic.point interface pointer, and the result is an
        /// HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern int ProcessLeftMouseClick([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] PBasic.point ClickPoint);
        
        /// <summary>
        /// Same argument marshaling and HRESULT return as ProcessLeftMouseClick.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern int ProcessMouseMove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] PBasic.point MovePoint);
        
        /// <summary>
        /// Takes no arguments; like every method here, the int is an HRESULT, not a count or flag.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        public virtual extern int ProcessTimerEvent();
        
        /// <summary>
        /// Unlike the Initialize on IGMPageSetup and IGMPrint, it takes no arguments and returns an
        /// HRESULT instead of throwing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern int Initialize();
    }
    
    /// <summary>
    /// Created with new in the same way as MeasurementDisplayClass. Two methods are public on the
    /// class, while the DGMMeasurementService members are explicit interface implementations
    /// reachable only through that interface, e.g. ((DGMMeasurementService)svc).Length. None use
    /// PreserveSig, so a failing HRESULT throws.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("9140B681-D411-11CF-A1A0-08003601D502")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    public class MeasurementServiceClass : DGMMeasurementService2, MeasurementService, DGMMeasurementService
    {
        
        /// <summary>
        /// Both points pass as PBasic.point interfaces; the out double is written by the native
        /// side and is only usable when the call returns without throwing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743817)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        public virtual extern void ComputePartialLength([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] PBasic.point Point1, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] PBasic.point Point2, out double PartialLength);
        
        /// <summary>
        /// Distance and Azimuth go in as doubles; GeneratedPoint is out only, so no point is sent
        /// in, and a null pointer from the native side arrives as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743820)]
        public virtual extern void PointFromDistanceAndAzimuth([System.Runtime.InteropServices.InAttribute()] double Distance, [System.Runtime.InteropServices.InAttribute()] double Azimuth, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] out PBasic.point GeneratedPoint);
        
        /// <summary>
        /// Read-write and marshaled as a PCSS.CoordSystem interface pointer in both directions.
        /// </summary>
        extern PCSS.CoordSystem DGMMeasurementService.CoordSystem {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
            // The param attributes apply to the setter's implicit value parameter, so the assigned
            // object crosses as an interface pointer.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            set;
        }
        
        /// <summary>
        /// Moves the geometry as an IDispatch pointer in both directions, whereas TransformGeometry
        /// takes it as a VARIANT.
        /// </summary>
        extern object DGMMeasurementService.Geometry {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            set;
        }
        
        /// <summary>
        /// An enum property; its value crosses as the underlying integer of
        /// PCSS.CSSReferenceSpaceConstants.
        /// </summary>
        extern PCSS.CSSReferenceSpaceConstants DGMMeasurementService.ReferenceSpace {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        /// <summary>
        /// Getter only, so assigning Length does not compile; the value is read from the native
        /// object on each access.
        /// </summary>
        extern double DGMMeasurementService.Length {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only like Length and reached only through a DGMMeasurementService reference.
        /// </summary>
        extern double DGMMeasurementService.Area {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only, fetched from the native object at each read.
        /// </summary>
        extern double DGMMeasurementService.Perimeter {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Same signature as the public ComputePartialLength but without its DispId; calls made
        /// through a DGMMeasurementService reference resolve here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        extern void DGMMeasurementService.ComputePartialLength([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] PBasic.point Point1, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] PBasic.point Point2, out double PartialLength);
        
        /// <summary>
        /// Read-only double, like the length and area properties.
        /// </summary>
        extern double DGMMeasurementService.ForwardAzimuth {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only and reached only through the interface, like ForwardAzimuth.
        /// </summary>
        extern double DGMMeasurementService.BackAzimuth {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Same signature as the public PointFromDistanceAndAzimuth, used by callers holding a
        /// DGMMeasurementService reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void DGMMeasurementService.PointFromDistanceAndAzimuth([System.Runtime.InteropServices.InAttribute()] double Distance, [System.Runtime.InteropServices.InAttribute()] double Azimuth, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] out PBasic.point GeneratedPoint);
    }
    
    /// <summary>
    /// No member has the value 0, so default(MessageTypeConstants), or a field never assigned,
    /// holds 0 and matches none of the three names; a switch over it needs a default branch.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(16)))]
    public enum MessageTypeConstants
    {
        
        /// <summary>
        /// These integers are what crosses to native code, so renumbering a member breaks agreement
        /// with the native side.
        /// </summary>
        gmlsInformation = 1,
        
        gmlsError = 2,
        
        gmlsWarning = 3,
    }
}
