/*
 * A simple dashed style exposing only Copy, which repeats the base style member under the same
 * dispatch id.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("A3745383-E404-11CF-99AF-08003601E42C"), TypeLibType((System.Int16) 4304), ComImport]
    public interface _DGMSimpleDashedStyle : _DGMStyleBase
    {
        /// <summary>
        /// The caller reads the copied style from pNewStyle after the call, since the reference is
        /// marshaled both in and out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }
}
