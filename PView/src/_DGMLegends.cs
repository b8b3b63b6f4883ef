/*
 * A COM collection of Legend objects. Append adds one, Remove takes an index as a VARIANT and
 * returns a Legend, and GetEnumerator lets foreach walk the collection.
 */
namespace PView
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType((System.Int16) 4304), Guid("440A15E1-BA5B-11CF-BEFF-08003601E3E7"), ComImport]
    public interface _DGMLegends : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020002)]
        void Append([In, MarshalAs(UnmanagedType.Interface)] Legend Legend);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020003)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Legend Remove([In, MarshalAs(UnmanagedType.Struct)] object index);
        /// <summary>
        /// DispId -4 is the COM standard enumerator member. The custom marshaler wraps the returned
        /// IEnumVARIANT as a .NET IEnumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((System.Int16) 0x40), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
}
