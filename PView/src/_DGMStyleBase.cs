/*
 * The base COM interface for styles, with a single Copy member. Every interface here that derives
 * from it repeats Copy under the same dispatch id.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("A374538B-E404-11CF-99AF-08003601E42C"), TypeLibType((System.Int16) 4304), ComImport]
    public interface _DGMStyleBase
    {
        /// <summary>
        /// Copy returns its result through the in/out ref argument as an IDispatch pointer.
        /// </summary>
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall)]
        void Copy([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }
}
