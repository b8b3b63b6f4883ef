/*
 * Wraps a creatable COM collection of Observation objects. Add takes no arguments and returns the
 * new Observation. Item and Delete pick an entry by an index passed as a VARIANT, DeleteAll
 * empties the collection, and GetEnumerator lets foreach walk the entries.
 */
namespace PCSS {

    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Reflection;
    
    /// <summary>
    /// The GUID names the COM class that new creates. Item is the default member through DispId 0,
    /// so late-bound callers can index the object directly.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [Guid("CCA27FFC-08FC-11D1-BC0F-080036EA3003")]
[System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
[System.Reflection.DefaultMemberAttribute("Item")]
[System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
public class ObservationsClass : DGMObservations, Observations, System.Collections.IEnumerable {
        
        /// <summary>
        /// Takes no arguments, so any settings on the new entry are made afterwards on the returned
        /// Observation.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743811)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern PCSS.Observation Add();
        
        /// <summary>
        /// index is marshaled as a VARIANT, so an int, a string or any other VARIANT-convertible
        /// value can be passed. Which kinds are accepted is decided by the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743812)]
        public virtual extern void Delete(
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] object index);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743813)]
        public virtual extern void DeleteAll();
        
        /// <summary>
        /// Takes its index in the same VARIANT form as Delete, so a value that works for one can be
        /// passed to the other.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern PCSS.Observation Item(
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] object index);
        
        /// <summary>
        /// Being public and virtual, this also implements IEnumerable.GetEnumerator. The custom
        /// marshaler wraps the IEnumVARIANT that the object returns for DispId -4.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, 
            MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }

}
