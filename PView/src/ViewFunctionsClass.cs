/*
 * Wraps a creatable COM class that implements the custom function package interface from PDBPipe
 * as well as ViewFunctions. A get_ and set_ method that share a DispId are the two halves of one
 * COM property. DefaultMember("Value") makes get_Value, at DispId 0, the default member for
 * late-bound callers.
 */
namespace PView
{
    using PDBPipe;
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ComImport, DefaultMember("Value"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("09713474-9D72-11D5-9283-0000E22B9EF0")]
    public class ViewFunctionsClass : IGMCustomFunctionPackage, ViewFunctions
    {
        /// <summary>
        /// The short result maps to a 16-bit COM integer.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short get_Type();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        public virtual extern int get_SubType();
        /// <summary>
        /// The recordset is marshaled as a PDBPipe GRecordset interface pointer rather than through
        /// IDispatch.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)] [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern GRecordset get_CoordSystemRecordset();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        public virtual extern bool get_IsMultipleValues();
        /// <summary>
        /// DispId 0 is the COM default value member. The VARIANT result can hold any type, so
        /// callers should test what they receive before casting it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0)] [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object get_Value();
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool get_EOF();
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MoveNext();
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Reset();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        public virtual extern void Validate();
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Close();
        [return: MarshalAs(UnmanagedType.Interface)] [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern FunctionParameters get_FunctionParameters();
        /// <summary>
        /// Shares DispId 10 with get_FunctionParameters, so the pair makes up one read-write
        /// property.
        /// </summary>
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_FunctionParameters([MarshalAs(UnmanagedType.Interface), In] FunctionParameters ppFunctionParameters);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(12)]
        public virtual extern int get_FunctionCount();
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int get_ActiveFunctionIndex();
        /// <summary>
        /// Shares DispId 13 with get_ActiveFunctionIndex, so the two together form one read-write
        /// property.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(13)]
        public virtual extern void set_ActiveFunctionIndex([In] int plActiveFunctionIndex);
        /// <summary>
        /// Takes the index as a plain int and returns the definition as a VARIANT, so its type is
        /// only known at run time.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)] [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object GetFunctionDefinition([In] int ActiveFunctionIndex);
    }
}
