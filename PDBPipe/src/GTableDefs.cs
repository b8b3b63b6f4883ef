/*
 * Declares the COM interface for the table-definition collection. It offers a short count,
 * enumeration, appending an object passed as IDispatch, deleting by name, and a default indexer
 * that returns GTableDef.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace GDO
{
	[Guid("E81F5E20-7126-11CF-8357-08003601E5F9")]
	[ComImport, TypeLibType(4304)]
	public interface GTableDefs : _IGDynaCollection
	{
		/// <summary>
		/// Count is a 16-bit short, so it tops out at 32767.
		/// </summary>
		[DispId(1610743808)]
		short Count
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743808)]
			get;
		}

		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[DispId(-4)]
		[TypeLibFunc((short)64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		IEnumerator GetEnumerator();

		/// <summary>
		/// The argument is marshalled as an IDispatch pointer, so this signature does not require
		/// it to be typed as GTableDef.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void Append([MarshalAs(UnmanagedType.IDispatch), In] object Object);

		/// <summary>
		/// Delete identifies the item by a string sent as a BSTR, whereas the indexer takes a
		/// VARIANT.
		/// </summary>
		[DispId(1610809345)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void Delete([MarshalAs(UnmanagedType.BStr), In] string Name);

		/// <summary>
		/// DispId 0 makes this the default member, and the .NET type of the key decides its VARIANT
		/// type.
		/// </summary>
		[DispId(0)]
		GTableDef this[[In, MarshalAs(UnmanagedType.Struct)] object index]
		{
			[DispId(0)]
			[return: MarshalAs(UnmanagedType.Interface)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
		}
	}
}
