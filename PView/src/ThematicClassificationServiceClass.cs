/*
 * Wraps a creatable COM classification service; unlike most classes here, it is not marked hidden.
 * Each method either takes its collection or hands one back as a late-bound IDispatch object, so
 * callers cast the result to the interface they need.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("A01A3CF1-4290-46BE-B0E8-59561FC19A2A")]
    public class ThematicClassificationServiceClass : _DGMThematicClassificationService, ThematicClassificationService
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        public virtual extern void ClassifyLegendEntry([In, MarshalAs(UnmanagedType.IDispatch)] object pCollection);
        /// <summary>
        /// Every argument after ppCollection is an optional VARIANT. To skip one from C#, pass
        /// Type.Missing, which reaches COM as a parameter not supplied rather than as a null. The
        /// collection arrives through the out parameter, not as a return value.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void CreateRangeClasses([MarshalAs(UnmanagedType.IDispatch)] out object ppCollection, [In, Optional, MarshalAs(UnmanagedType.Struct)] object enumClassificationTechnique, [In, Optional, MarshalAs(UnmanagedType.Struct)] object lNumberOfClasses, [In, Optional, MarshalAs(UnmanagedType.Struct)] object enumAdditionalIncludedItems, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vMinValue, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vMaxValue, [In, Optional, MarshalAs(UnmanagedType.Struct)] object objColorSchemes, [Optional, MarshalAs(UnmanagedType.Struct), In] object vColorSchemeIndex, [Optional, In, MarshalAs(UnmanagedType.Struct)] object enumSortOrder);
        /// <summary>
        /// Takes the same optional VARIANTs as CreateRangeClasses, except for the class count and
        /// the minimum and maximum values. Omitted ones are passed as Type.Missing.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void CreateUniqueValueClasses([MarshalAs(UnmanagedType.IDispatch)] out object ppCollection, [In, Optional, MarshalAs(UnmanagedType.Struct)] object enumClassificationTechnique, [In, Optional, MarshalAs(UnmanagedType.Struct)] object enumAdditionalIncludedItems, [In, Optional, MarshalAs(UnmanagedType.Struct)] object objColorSchemes, [Optional, MarshalAs(UnmanagedType.Struct), In] object vColorSchemeIndex, [Optional, In, MarshalAs(UnmanagedType.Struct)] object enumSortOrder);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetLegendEntryClasses([MarshalAs(UnmanagedType.IDispatch)] out object ppCollection);
    }
}
