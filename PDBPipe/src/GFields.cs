/*
 * Wraps a field collection, such as the one GIndex.GFields returns. It gives a count, foreach
 * enumeration, lookup through a VARIANT index, and Append and Delete calls.
 */
using System.Runtime.InteropServices;
using System;

namespace GDO
{
	/// <summary>
	/// GFields Interface
	/// </summary>
	[ComImport]
	[InterfaceType(ComInterfaceType.InterfaceIsDual)]
	[Guid("034D65A0-76B4-11CF-8357-08003601E5F9")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual |
		TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface GFields : _IGDynaCollection
	{
		/// <summary>
		/// new hides any same-named member from _IGDynaCollection so this DispId applies. The count
		/// is limited to 32767.
		/// </summary>
		[DispId(0x60020000)]
		new short Count { [DispId(0x60020000)] get; }
		[DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return : MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();
		/// <summary>
		/// The argument is marshaled as IDispatch, so the object must expose it. A GField from
		/// GIndex.CreateField is one such object.
		/// </summary>
		[DispId(0x60030000)]
		void Append([In, MarshalAs(UnmanagedType.IDispatch)] object Object);
		/// <summary>
		/// Delete takes a plain string name, whereas the indexer accepts any VARIANT.
		/// </summary>
		[DispId(0x60030001)]
		void Delete([In, MarshalAs(UnmanagedType.BStr)] string Name);
		[DispId(0)]
		GField this[[In, MarshalAs(UnmanagedType.Struct)] object index] { [DispId(0)][return : MarshalAs(UnmanagedType.Interface)] 
			get; }
	}
}
