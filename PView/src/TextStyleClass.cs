/*
 * Wraps a creatable COM style class: new creates the object by its Guid, and Copy runs inside that
 * object.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate), Guid("9A593012-30DC-11D0-99B8-08003601E42C")]
    public class TextStyleClass : _DGMTextStyle, TextStyle
    {
        /// <summary>
        /// pNewStyle is marshaled as IDispatch in both directions.
        /// </summary>
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Copy([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }
}
