/*
 * A patterned line style exposing only Copy, which repeats the base style member under the same
 * dispatch id.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("BAF575D0-352C-11D1-B322-08003604E802"), TypeLibType((System.Int16) 4304), ComImport]
    public interface _DGMPatternedLinearStyle : _DGMStyleBase
    {
        /// <summary>
        /// The marshaler passes pNewStyle in as IDispatch and writes the returned reference back
        /// into the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([In, MarshalAs(UnmanagedType.IDispatch), Out] ref object pNewStyle);
    }
}
