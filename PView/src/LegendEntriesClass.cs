/*
 * Declares the creatable COM class behind a legend entries collection. Its extern members run on
 * the unmanaged object, it raises events through IGMLegendEntryEvents, and its enumerator lets
 * foreach walk the entries. Entries are read through Count and an object-typed indexer, placed
 * with Append or Move, and taken out with Remove.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;

namespace PView
{
	[TypeLibType(2)]
	[Guid("0E5F5491-A537-11CF-BEEF-08003601E3E7")]
	[ComSourceInterfaces("PView.IGMLegendEntryEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class LegendEntriesClass : _DGMLegendEntries, LegendEntries, IGMLegendEntryEvents_Event, IGMLegendEntries, System.Collections.IEnumerable
	{
		public virtual extern int Count { get; }
		public virtual extern LegendEntry this[object index] { get; }
		/// <summary>
		/// Append and Move share one shape: the entry as IDispatch, plus optional BeforeIndex and
		/// AfterIndex VARIANTs that callers may omit.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610743810)]
		public virtual extern void Append([In] [MarshalAs(UnmanagedType.IDispatch)] object LegendEntry, [Optional] [In] [MarshalAs(UnmanagedType.Struct)] object BeforeIndex, [In] [MarshalAs(UnmanagedType.Struct)] [Optional] object AfterIndex);

		[DispId(1610743811)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Move([In] [MarshalAs(UnmanagedType.IDispatch)] object LegendEntry, [Optional] [In] [MarshalAs(UnmanagedType.Struct)] object BeforeIndex, [In] [MarshalAs(UnmanagedType.Struct)] [Optional] object AfterIndex);

		/// <summary>
		/// Remove returns an untyped IDispatch object, so callers cast it to use it.
		/// </summary>
		[DispId(1610743812)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern object Remove([In] [MarshalAs(UnmanagedType.Struct)] object index);

		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef = typeof(EnumeratorToEnumVariantMarshaler))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		public virtual extern System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Initialize is hidden, has no DispId, and takes a parent object and a short type code.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		public virtual extern void Initialize([In] [MarshalAs(UnmanagedType.IDispatch)] object pdispParent, short shType);
	}
}
