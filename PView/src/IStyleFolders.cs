/*
 * Declares a dual COM collection of StyleFolder objects. It appends folders, removes one by a
 * VARIANT index and returns it, and enumerates.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;

namespace PView
{
	[TypeLibType(4160)]
	[Guid("12B82D8D-0DEB-43BF-A772-3F584600FC54")]
	[ComImport]
	public interface IStyleFolders : System.Collections.IEnumerable
	{
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Append([In] [MarshalAs(UnmanagedType.Interface)] StyleFolder pStyleFolder);

		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StyleFolder Remove([In] [MarshalAs(UnmanagedType.Struct)] object vIndex);

		/// <summary>
		/// The new GetEnumerator hides IEnumerable's with one bound to DISPID_NEWENUM (-4), whose
		/// IEnumVARIANT the custom marshaler wraps, so foreach reaches the COM enumerator.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef = typeof(EnumeratorToEnumVariantMarshaler))]
		new System.Collections.IEnumerator GetEnumerator();
	}
}
