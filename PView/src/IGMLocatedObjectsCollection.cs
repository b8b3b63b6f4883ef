/*
 * Declares a COM collection interface that the runtime binds by GUID to an unmanaged object.
 * Through it, callers fetch an item by a VARIANT index, add, delete, clear, test membership and
 * enumerate. It is IUnknown-based, so member order here must match the native vtable slot order;
 * reordering members would call the wrong slots.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;

namespace PView
{
	[TypeLibType(144)]
	[Guid("228F0584-9EC6-11CF-9E47-08003601E012")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[ComImport]
	[DefaultMember("Item")]
	public interface IGMLocatedObjectsCollection
	{
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		object Item([In] [MarshalAs(UnmanagedType.Struct)] object index);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void Add([In] [MarshalAs(UnmanagedType.IDispatch)] object pObject);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void Delete([In] [MarshalAs(UnmanagedType.IDispatch)] object pObject);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void Clear();

		[MethodImpl(MethodImplOptions.InternalCall)]
		bool IsMember([In] [MarshalAs(UnmanagedType.IDispatch)] object pObject);

		/// <summary>
		/// GetEnumerator is hidden in the type library, and the custom marshaler wraps the native
		/// IEnumVARIANT as an IEnumerator.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef = typeof(EnumeratorToEnumVariantMarshaler))]
		System.Collections.IEnumerator GetEnumerator();
	}
}
