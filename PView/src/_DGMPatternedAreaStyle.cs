/*
 * A patterned area style whose only member is Copy, repeated from the base style interface under
 * the same dispatch id.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType((System.Int16) 4304), Guid("BAF575D2-352C-11D1-B322-08003604E802"), ComImport]
    public interface _DGMPatternedAreaStyle : _DGMStyleBase
    {
        /// <summary>
        /// pNewStyle is in/out: the caller's object goes in and the callee's value comes back in
        /// the same variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }
}
