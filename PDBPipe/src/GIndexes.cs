/*
 * Declares the COM interface for an index collection: reading its item count, enumerating it,
 * appending an item, deleting an item by name, and fetching one item by a VARIANT key. The runtime
 * supplies every body, so each call goes into the COM object. Because no InterfaceType attribute
 * is given, the members are reached through interface slots in declaration order, so they must not
 * be reordered.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace GDO
{
	[Guid("12C00EE0-76B4-11CF-8357-08003601E5F9")]
	[ComImport, TypeLibType(4304)]
	public interface GIndexes : _IGDynaCollection
	{
		/// <summary>
		/// Count is a 16-bit short, so it cannot report more than 32767 items.
		/// </summary>
		[DispId(1610743808)]
		short Count
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743808)]
			get;
		}

		/// <summary>
		/// DispId -4 is the standard enumerator member, and the custom marshaler wraps the
		/// IEnumVARIANT the server hands back so that foreach works in .NET.
		/// </summary>
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(-4)]
		[TypeLibFunc((short)64)]
		IEnumerator GetEnumerator();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809344)]
		void Append([In, MarshalAs(UnmanagedType.IDispatch)] object Object);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809345)]
		void Delete([In, MarshalAs(UnmanagedType.BStr)] string Name);

		/// <summary>
		/// DispId 0 makes this the default member. The key travels as a VARIANT whose type follows
		/// the .NET value passed: an int becomes a 4-byte integer and a string becomes a BSTR.
		/// </summary>
		[DispId(0)]
		GIndex this[[MarshalAs(UnmanagedType.Struct), In] object index]
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(0)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}
}
