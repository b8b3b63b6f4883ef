/*
 * Declares a COM-imported dual dispatch interface that extends _DGMStyleBase with one copy method
 * for text styles.
 */
namespace PView
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    [ComImport()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    [GuidAttribute("9A593011-30DC-11D0-99B8-08003601E42C")]
    public interface _DGMTextStyle : PView._DGMStyleBase
    {
        
        /// <summary>
        /// pNewStyle is passed by reference as IDispatch, so the caller supplies an object and
        /// reads back whatever the COM side leaves in it.
        /// </summary>
        [DispIdAttribute(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Copy([MarshalAs(UnmanagedType.IDispatch)] [In()] [Out()] ref object pNewStyle);
    }
}
