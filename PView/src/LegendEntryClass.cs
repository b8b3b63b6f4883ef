/*
 * Declares the creatable COM class for a single legend entry. Its properties hold a geometry field
 * name, an input recordset, a style, locatability and a display mode. Its methods copy the entry,
 * get and set a display scale range, validate the source and load data, all on the unmanaged
 * object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PView
{
	[TypeLibType(2)]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("4A0CA36B-16A4-456A-97D4-F5782E2C0281")]
	[ComImport]
	public class LegendEntryClass : _DGMLegendEntry, LegendEntry
	{
		public virtual extern string GeometryFieldName { get; set; }
		public virtual extern GRecordset InputRecordset { get; set; }
		public virtual extern object Style { get; set; }
		public virtual extern bool Locatable { get; set; }
		public virtual extern DisplayModeConstants DisplayMode { get; set; }
		/// <summary>
		/// PropertySet has only a getter here.
		/// </summary>
		public virtual extern object PropertySet { get; }
		/// <summary>
		/// The range is read as two out doubles and written as a pair by SetDisplayScaleRange.
		/// </summary>
		[DispId(1610743839)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void GetDisplayScaleRange(out double Minimum, out double Maximum);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610743840)]
		public virtual extern void SetDisplayScaleRange([In] double Minimum, [In] double Maximum);

		/// <summary>
		/// Copy returns an untyped IDispatch object, while DisplayCopy and GroupCopy return typed
		/// LegendEntry references.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610743841)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object Copy();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610743842)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern LegendEntry DisplayCopy();

		[DispId(1610743843)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern LegendEntry GroupCopy();

		/// <summary>
		/// ValidateSource is hidden in the type library and returns only a bool.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610743844)]
		[TypeLibFunc(64)]
		public virtual extern bool ValidateSource();

		/// <summary>
		/// vbForceLoad is an optional VARIANT that callers may omit.
		/// </summary>
		[DispId(1610743845)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void LoadData([In] [MarshalAs(UnmanagedType.Struct)] [Optional] object vbForceLoad);
	}
}
