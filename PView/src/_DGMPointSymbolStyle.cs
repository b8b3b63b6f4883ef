/*
 * A point symbol style; Copy, carried over from the base style interface with its dispatch id, is
 * its only member.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("8CBB17B2-4FB8-11D0-B2E7-08003604E802"), TypeLibType((System.Int16) 4304), ComImport]
    public interface _DGMPointSymbolStyle : _DGMStyleBase
    {
        /// <summary>
        /// The style copy travels back through the ref argument as an IDispatch pointer rather than
        /// as a return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }
}
