/*
 * Declares a geometry-information pipe interface and the COM class that creates it.
 * GMGeometryInfoPipe adds nothing to _GMGeometryInfoPipe. Its CoClass attribute lets `new
 * GMGeometryInfoPipe()` build a GMGeometryInfoPipeClass. The class also implements
 * IFieldProviderCallback, and all eight callback methods are extern. The runtime forwards them to
 * the native object, so managed code holds no state or logic.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;
    using  PDBPipe;
    using System.Runtime.CompilerServices;

    [CoClass(typeof(GMGeometryInfoPipeClass)), Guid("F3DE2199-6FC2-11D5-9276-0000E22B9EF0")]
    public interface GMGeometryInfoPipe : _GMGeometryInfoPipe
    {
    }

    /// <summary>
    /// FHidden keeps the class out of type-library browsers, while FCanCreate still lets it be
    /// instantiated through COM.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("F3DE2199-6FC2-11D5-9276-0000E22B9EF0"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public class GMGeometryInfoPipeClass : _GMGeometryInfoPipe, GMGeometryInfoPipe, IFieldProviderCallback
    {
        /// <summary>
        /// FRestricted marks each callback as restricted in the type library, keeping it off the
        /// late-bound surface. .NET code still calls it through IFieldProviderCallback.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void SetupRecordset();
        /// <summary>
        /// The added field is marshaled as a COM interface pointer, so the object passed must
        /// implement GField.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void PopulateField([In, MarshalAs(UnmanagedType.Interface)] GField AddedField);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void ValidatePropertySet();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void RecordsetClosed();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void RecordsetUpdateCalled();
        /// <summary>
        /// AddFieldsPipe is passed as an interface pointer, and the object behind it must implement
        /// that interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void RecordsetLoaded([In, MarshalAs(UnmanagedType.Interface)] AddFieldsPipe AddFieldsPipe);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void BeginCompletePass();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void EndCompletePass();
    }
}
