/*
 * A simple solid fill style whose single member, Copy, is redeclared from the base style
 * interface.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("F016B912-DE4D-11CF-99AE-08003601E42C"), TypeLibType((System.Int16) 4304), ComImport]
    public interface _DGMSimpleSolidFill : _DGMStyleBase
    {
        /// <summary>
        /// pNewStyle carries an IDispatch reference in both directions; the value left after the
        /// call is the copy.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([MarshalAs(UnmanagedType.IDispatch), Out, In] ref object pNewStyle);
    }
}
