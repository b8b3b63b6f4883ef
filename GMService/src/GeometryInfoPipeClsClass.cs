/*
 * Declares a geometry-info pipe interface and its creatable COM class. GeometryInfoPipeCls only
 * inherits _GeometryInfoPipeCls, and its CoClass attribute makes `new GeometryInfoPipeCls()`
 * produce a GeometryInfoPipeClsClass. The class implements IFieldProviderCallback with eight
 * extern methods. Each call is handed by the runtime to the native COM object, and no managed
 * fields exist.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;
    using  PDBPipe;
    using System.Runtime.CompilerServices;

    [CoClass(typeof(GeometryInfoPipeClsClass)), Guid("A6948F26-E6BA-11D2-A077-0800368EFF02")]
    public interface GeometryInfoPipeCls : _GeometryInfoPipeCls
    {
    }

    /// <summary>
    /// The Guid ties the class to its COM registration. FHidden hides it in browsers, and
    /// FCanCreate keeps it creatable.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden), ComImport, Guid("A6948F26-E6BA-11D2-A077-0800368EFF02"), ClassInterface(ClassInterfaceType.None)]
    public class GeometryInfoPipeClsClass : _GeometryInfoPipeCls, GeometryInfoPipeCls, IFieldProviderCallback
    {
        /// <summary>
        /// Restricted in the type library, so scripting clients do not see this callback. It
        /// remains reachable from .NET via IFieldProviderCallback.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void SetupRecordset();
        /// <summary>
        /// AddedField crosses as an interface pointer and must implement GField.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void PopulateField([In, MarshalAs(UnmanagedType.Interface)] GField AddedField);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void ValidatePropertySet();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void RecordsetClosed();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void RecordsetUpdateCalled();
        /// <summary>
        /// The AddFieldsPipe argument is marshaled as a COM interface, not copied as data.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void RecordsetLoaded([In, MarshalAs(UnmanagedType.Interface)] AddFieldsPipe AddFieldsPipe);
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void BeginCompletePass();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void EndCompletePass();
    }
}
