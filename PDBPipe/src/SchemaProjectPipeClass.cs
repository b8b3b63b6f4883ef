/*
 * Wraps a creatable COM pipe class that implements both DGMSchemaProjectPipe and
 * DGMSchemaProjectionPipe, so one object can be used through either interface. Its extern members
 * forward to the native object: four schema-editing calls carry DispIds, while GetExtension looks
 * up an extension by name and returns it as an IDispatch object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("E96487C0-38F8-11D1-9702-006097382A0D")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate)]
    public class SchemaProjectPipeClass : DGMSchemaProjectPipe, SchemaProjectPipe, DGMSchemaProjectionPipe
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [DispId(1610743811)]
        public virtual extern void EnableSchemaChanges();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [DispId(1610743812)]
        public virtual extern void DisableSchemaChanges();
        
        /// <summary>
        /// AppendInputField passes the field name as a BSTR, while MakeOutputFieldReadOnly takes
        /// the GField itself as a COM interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [DispId(1610743813)]
        public virtual extern void AppendInputField([In][MarshalAs(UnmanagedType.BStr)] string InputField);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [DispId(1610743814)]
        public virtual extern void MakeOutputFieldReadOnly([In][MarshalAs(UnmanagedType.Interface)] GField OutputField);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetExtension([In][MarshalAs(UnmanagedType.BStr)] string bstrName);
    }
}
#pragma warning restore 1591
