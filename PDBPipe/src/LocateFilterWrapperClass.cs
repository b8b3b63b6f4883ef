/*
 * Wraps a creatable COM class implementing IGMCustomPipeWrapper; its OnLoad receives an object
 * marshaled as an IDispatch pointer, so a late-bindable COM object must be passed.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("490735AB-9D79-4240-8DAB-3F069D830D9F")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate)]
    public class LocateFilterWrapperClass : IGMCustomPipeWrapper, LocateFilterWrapper
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnLoad([In][MarshalAs(UnmanagedType.IDispatch)] object pCustomPipe);
    }
}
#pragma warning restore 1591
