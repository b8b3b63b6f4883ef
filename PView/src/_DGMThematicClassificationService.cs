/*
 * Declares a COM-imported dual dispatch interface for thematic classes. Callers can build range
 * classes or unique-value classes into an output collection, read back a legend entry's classes,
 * or classify a legend entry from a supplied collection. Every optional argument is marshaled as a
 * VARIANT, so an omitted one reaches the COM side as Type.Missing.
 */
namespace PView
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    [ComImport()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [GuidAttribute("74B21E22-3CC0-45EC-90BC-636E9F6097EE")]
    public interface _DGMThematicClassificationService
    {
        
        /// <summary>
        /// pCollection is input-only and travels as IDispatch. The method returns nothing to the
        /// caller.
        /// </summary>
        [DispIdAttribute(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ClassifyLegendEntry([MarshalAs(UnmanagedType.IDispatch)] [In()] object pCollection);
        
        /// <summary>
        /// The new collection comes back through the out ppCollection as IDispatch. Every other
        /// argument is an optional VARIANT, so the COM object decides which types it accepts and
        /// what it uses when an argument is missing.
        /// </summary>
        [DispIdAttribute(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CreateRangeClasses([MarshalAs(UnmanagedType.IDispatch)] out object ppCollection, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object enumClassificationTechnique, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object lNumberOfClasses, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object enumAdditionalIncludedItems, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object vMinValue, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object vMaxValue, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object objColorSchemes, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object vColorSchemeIndex, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object enumSortOrder);
        
        /// <summary>
        /// This has the same argument layout as CreateRangeClasses but without the class count and
        /// the min and max values. The result again comes back through ppCollection.
        /// </summary>
        [DispIdAttribute(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CreateUniqueValueClasses([MarshalAs(UnmanagedType.IDispatch)] out object ppCollection, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object enumClassificationTechnique, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object enumAdditionalIncludedItems, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object objColorSchemes, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object vColorSchemeIndex, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In()] object enumSortOrder);
        
        /// <summary>
        /// The only parameter is the out collection, returned as IDispatch.
        /// </summary>
        [DispIdAttribute(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetLegendEntryClasses([MarshalAs(UnmanagedType.IDispatch)] out object ppCollection);
    }
}
