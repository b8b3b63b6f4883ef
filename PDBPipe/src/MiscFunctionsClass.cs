/*
 * Wraps the creatable COM class for MiscFunctions, another IGMCustomFunctionPackage implementation
 * created by its Guid through new. Each extern member forwards to the native object under the same
 * DispIds as the logical and math packages.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    /// <summary>
    /// Marks Value as the default member for reflection and late binding.
    /// </summary>
    [DefaultMember("Value")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [Guid("75AF7872-4EE9-11D5-A406-080036872004")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FCanCreate)]
    public class MiscFunctionsClass : IGMCustomFunctionPackage, MiscFunctions
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void MoveNext();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern void Reset();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void Validate();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern void Close();
        
        /// <summary>
        /// The ActiveFunctionIndex value goes in as a plain int; the answer is a VARIANT unwrapped
        /// into whatever .NET type matches its contents.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetFunctionDefinition([In] int ActiveFunctionIndex);
    }
}
#pragma warning restore 1591
