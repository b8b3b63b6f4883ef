/*
 * Wraps the error collection returned by GDatabase.GErrors and gives it a count, foreach
 * enumeration and indexed access to GError items.
 */
using System.Runtime.InteropServices;
using System;

namespace GDO
{
	/// <summary>
	/// GErrors Interface
	/// </summary>
	[ComImport]
	[InterfaceType(ComInterfaceType.InterfaceIsDual)]
	[Guid("82F5A9E0-7127-11CF-8357-08003601E5F9")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual |
		TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface GErrors : _IGCollection
	{
		/// <summary>
		/// new hides any same-named inherited member so this DispId applies. The short return caps
		/// the count at 32767.
		/// </summary>
		[DispId(0x60020000)]
		new short Count { [DispId(0x60020000)] get; }
		/// <summary>
		/// DispId -4 is the COM new-enumerator ID. The custom marshaler wraps the returned
		/// IEnumVARIANT as an IEnumerator so that foreach works.
		/// </summary>
		[DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return : MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();
		/// <summary>
		/// The index is a VARIANT, and DispId 0 makes this the default member.
		/// </summary>
		[DispId(0)]
		GError this[[In, MarshalAs(UnmanagedType.Struct)] object index] { [DispId(0)][return : MarshalAs(UnmanagedType.Interface)] 
			get; }
	}
}
