/*
 * A simple solid line style exposing only Copy, repeated from the base style interface with the
 * same dispatch id.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("BDBEFE92-D9BF-11CF-99AD-08003601E42C"), TypeLibType((System.Int16) 4304), ComImport]
    public interface _DGMSimpleSolidLine : _DGMStyleBase
    {
        /// <summary>
        /// The copy is returned by writing into pNewStyle, not as a return value.
        /// </summary>
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall)]
        void Copy([Out, MarshalAs(UnmanagedType.IDispatch), In] ref object pNewStyle);
    }
}
