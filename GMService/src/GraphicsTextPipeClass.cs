/*
 * Wraps a COM text pipe that carries text alignment, point placement mode, string content, input
 * and output geometry field names, and input and output recordsets. It also implements
 * IFieldProviderCallback. Every member is extern, so each property read or write and each callback
 * goes to the native object. OutputRecordset has only a getter, so callers can read it but never
 * assign it. InputRecordset and both field names can be set from outside.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;
    using  PDBPipe;
    using System.Runtime.CompilerServices;

    [CoClass(typeof(GraphicsTextPipeStandIn)), Guid("7438932A-A25F-11D1-B8AA-00609738317A")]
    public interface GraphicsTextPipe : _GraphicsTextPipe
    {
    }

    /// <summary>
    /// ComImport with this Guid lets `new GraphicsTextPipeClass()` create the native object.
    /// ClassInterfaceType.None exposes members only through the implemented interfaces.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("7438932A-A25F-11D1-B8AA-00609738317A"), ComImport]
    public class GraphicsTextPipeClass : _GraphicsTextPipe, GraphicsTextPipe, IFieldProviderCallback
    {
        /// <summary>
        /// Typed as TextAlignConstants, but like any enum it can still hold values that have no
        /// named member.
        /// </summary>
        public virtual extern TextAlignConstants Alignment { get; set; }
        public virtual extern TextPlacementModeConstants PointPlacementMode { get; set; }
        public virtual extern string StringContent { get; set; }
        public virtual extern string InputGeometryFieldName { get; set; }
        /// <summary>
        /// The recordset is a COM interface reference, so assigning it shares the object rather
        /// than copying its rows.
        /// </summary>
        public virtual extern GRecordset InputRecordset { get; set; }
        public virtual extern string OutputGeometryFieldName { get; set; }
        public virtual extern GRecordset OutputRecordset { get; }
        /// <summary>
        /// FRestricted hides this callback from late-bound clients, while .NET still reaches it
        /// through IFieldProviderCallback.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void SetupRecordset();
        /// <summary>
        /// The added field arrives as a COM interface pointer implementing GField.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void PopulateField([MarshalAs(UnmanagedType.Interface), In] GField AddedField);
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void ValidatePropertySet();
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void RecordsetClosed();
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void RecordsetUpdateCalled();
        /// <summary>
        /// AddFieldsPipe is passed as an interface pointer.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void RecordsetLoaded([In, MarshalAs(UnmanagedType.Interface)] AddFieldsPipe AddFieldsPipe);
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void BeginCompletePass();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern void EndCompletePass();
    }
}
