/*
 * A point style whose interface holds just Copy, redeclared from the base style interface with the
 * same dispatch id.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("3FD99C45-1D62-11D0-99B7-08003601E42C"), TypeLibType((System.Int16) 4304), ComImport]
    public interface _DGMPointStyle : _DGMStyleBase
    {
        /// <summary>
        /// Because pNewStyle is passed by ref with In and Out, the result is read from the variable
        /// the caller supplied.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }
}
