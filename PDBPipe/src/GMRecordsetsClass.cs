/*
 * Wraps a creatable COM collection of recordsets. It can be enumerated, appended to with a
 * GRecordset and trimmed by a VARIANT index, and its events are exposed through
 * _GMRecordsetsEvents_Event. Construction with new makes COM create the object named by the class
 * Guid.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PDBPipe
{
	[Guid("0971342E-9D72-11D5-9283-0000E22B9EF0")]
	[ComSourceInterfaces("PDBPipe._GMRecordsetsEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(2)]
	[ComImport]
	public class GMRecordsetsClass : _GMRecordsets, GMRecordsets, _GMRecordsetsEvents_Event
	{
		[TypeLibFunc((short)64), DispId(-4)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public extern virtual IEnumerator GetEnumerator();

		/// <summary>
		/// The recordset is passed as its COM interface pointer, not as IDispatch.
		/// </summary>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public extern virtual void Append([In, MarshalAs(UnmanagedType.Interface)] GRecordset pObject);

		/// <summary>
		/// vIndex travels as a VARIANT, so the .NET type of the value passed decides the VARIANT
		/// type the server receives.
		/// </summary>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public extern virtual void Remove([In, MarshalAs(UnmanagedType.Struct)] object vIndex);
	}
}
