/*
 * Wraps a creatable COM pipe class, created by its own Guid, that implements the same pair of pipe
 * interfaces as SchemaProjectPipeClass and also SchemaProjectionPipe. Here GetExtension carries
 * DispId 6 and the schema-editing members carry none, the reverse of SchemaProjectPipeClass.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("BA359917-A152-43B4-AE25-EE3BDC4BC074")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class SchemaProjectionPipeClass : DGMSchemaProjectionPipe, SchemaProjectionPipe, DGMSchemaProjectPipe
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetExtension([In][MarshalAs(UnmanagedType.BStr)] string bstrName);
        
        /// <summary>
        /// EnableSchemaChanges and DisableSchemaChanges take no arguments; a failure from the
        /// native object surfaces as a COMException.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        public virtual extern void EnableSchemaChanges();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        public virtual extern void DisableSchemaChanges();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        public virtual extern void AppendInputField([In][MarshalAs(UnmanagedType.BStr)] string InputField);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        public virtual extern void MakeOutputFieldReadOnly([In][MarshalAs(UnmanagedType.Interface)] GField OutputField);
    }
}
#pragma warning restore 1591
