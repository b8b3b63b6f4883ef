/*
 * A symbol font style whose interface holds just Copy, carried over from the base style interface
 * with its dispatch id.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType((System.Int16) 4304), Guid("8CBB17B0-4FB8-11D0-B2E7-08003604E802")]
    public interface _DGMSymbolFontStyle : _DGMStyleBase
    {
        /// <summary>
        /// The copied style comes back in pNewStyle, which the marshaler sends in and writes back
        /// out as IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }
}
