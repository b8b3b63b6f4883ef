/*
 * Declares a dual COM collection of StyleDefinition objects. It appends definitions, removes one
 * by a VARIANT index and returns it, and enumerates.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;

namespace PView
{
	[ComImport]
	[Guid("FAB4F4A5-4C33-49E4-A079-E4C28D39BE3C")]
	[TypeLibType(4160)]
	public interface IStyles : System.Collections.IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		void Append([In] [MarshalAs(UnmanagedType.Interface)] StyleDefinition pStyleDefinition);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StyleDefinition Remove([In] [MarshalAs(UnmanagedType.Struct)] object vIndex);

		/// <summary>
		/// Hides IEnumerable.GetEnumerator with the DISPID_NEWENUM (-4) member, so foreach walks
		/// the native IEnumVARIANT through the custom marshaler.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef = typeof(EnumeratorToEnumVariantMarshaler))]
		new System.Collections.IEnumerator GetEnumerator();
	}
}
