/*
 * Declares the hidden dual interface of a base legend entry. It covers a display scale range read
 * and written as a minimum and maximum pair, a copy, data loading and a source check. Every member
 * is hidden from type library browsers as well.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible), Guid("69103C00-34E8-11D1-980C-0060972D9DB7")]
    public interface _DGMBaseLegendEntry
    {
        /// <summary>
        /// Both bounds come back through out parameters in a single call, matching the two inputs
        /// that SetDisplayScaleRange takes.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x60020016), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetDisplayScaleRange(out double Minimum, out double Maximum);
        [DispId(0x60020017), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetDisplayScaleRange([In] double Minimum, [In] double Maximum);
        /// <summary>
        /// The copy is returned late-bound as IDispatch, so callers must cast it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)] [DispId(0x60020018), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object Copy();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x60020019), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadData();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6002001a), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool ValidateSource();
    }
}
