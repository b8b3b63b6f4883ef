/*
 * A style made of two other styles. SetStyles hands a foreground and a background style to the COM
 * object as IDispatch pointers, and GetStyles returns a foreground and background pair through out
 * parameters.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType((System.Int16) 4304), Guid("1FA37042-E0B5-11CF-99AE-08003601E42C"), ComImport]
    public interface _DGMMultiStyle : _DGMStyleBase
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000)]
        void SetStyles([In, MarshalAs(UnmanagedType.IDispatch)] object ForeStyle, [In, MarshalAs(UnmanagedType.IDispatch)] object BackStyle);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030001)]
        void GetStyles([MarshalAs(UnmanagedType.IDispatch)] out object pForeStyle, [MarshalAs(UnmanagedType.IDispatch)] out object pBackStyle);
    }
}
