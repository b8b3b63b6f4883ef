/*
 * Wraps a creatable COM property set. Named values are read and written through GetValue and
 * SetValue, property objects are added and removed, and the set can be walked with foreach.
 * Creating the class with new asks COM for the object whose class id is in the Guid, and each
 * extern method forwards to that object. Events from the source interface are handled through the
 * implemented ExtendedPropertySetEvents_Event interface.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PDBPipe
{
	[Guid("69060C30-C183-11D0-96E2-006097382A0D")]
	[ComSourceInterfaces("PDBPipe.ExtendedPropertySetEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(2)]
	[ComImport]
	public class GMPropertiesClass : IGMProperties, GMProperties, ExtendedPropertySetEvents_Event, IEnumerable
	{
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc((short)64)]
		[DispId(1610743808)]
		public extern virtual object GetValue([In, MarshalAs(UnmanagedType.BStr)] string PropertyName);

		/// <summary>
		/// A failing HRESULT from the server surfaces as an exception. The int is a separate return
		/// value that the server reports.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc((short)64)]
		[DispId(1610743809)]
		public extern virtual int SetValue([In, MarshalAs(UnmanagedType.BStr)] string PropertyName, [In, MarshalAs(UnmanagedType.Struct)] object Value);

		[DispId(1610809346)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public extern virtual void Append([In, MarshalAs(UnmanagedType.Interface)] GMProperty pProperty);

		/// <summary>
		/// The index is sent as a VARIANT, so an int and a string reach the server as different
		/// VARIANT types. The result comes back as a GMProperty interface.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(1610809347)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public extern virtual GMProperty Remove([MarshalAs(UnmanagedType.Struct), In] object index);

		/// <summary>
		/// This member is what the IEnumerable implementation uses, so foreach runs over the set
		/// directly. The marshaler adapts the server's IEnumVARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc(64)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public extern virtual IEnumerator GetEnumerator();
	}
}
