/*
 * Wraps a creatable COM filter service class implementing ILocateFilterService; new creates the
 * native object by its Guid, and every extern member forwards to it. Its seven members have the
 * same names, signatures and DispIds as those of SpatialFilterServiceClass, and only the Guid and
 * the implemented interfaces differ.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("A116D9EA-C81C-48B5-98AD-FE185CA91E50")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate)]
    public class LocateFilterServiceClass : ILocateFilterService, LocateFilterService
    {
        /// <summary>
        /// OnSave and OnLoad exchange state through an ExtendedPropertySet passed as a COM
        /// interface; only OnSave reports a bool back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743809)]
        public virtual extern bool OnSave([In][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743810)]
        public virtual extern void OnLoad([In][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        public virtual extern void OnClose();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743812)]
        public virtual extern void OnBeginCompletePass();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743813)]
        public virtual extern void OnEndCompletePass();
        
        /// <summary>
        /// ValidateInputs and EvaluateRecord both receive the input GRecordset as an interface
        /// pointer; only EvaluateRecord returns a value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743814)]
        public virtual extern void ValidateInputs([In][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743815)]
        public virtual extern bool EvaluateRecord([In][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
    }
}
#pragma warning restore 1591
