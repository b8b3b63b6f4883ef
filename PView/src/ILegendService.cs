/*
 * Declares a dual COM service that lists legend entry types and describes each one. A caller reads
 * the type list from GetLegendEntryTypes as a VARIANT, then passes one type name to
 * GetLegendEntryInfo.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PView
{
	[Guid("AB4D9159-4BA9-495C-8C23-E3B3CA76F3B0")]
	[ComImport]
	[TypeLibType(4176)]
	public interface ILegendService
	{
		[TypeLibFunc(64)]
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetLegendEntryTypes([MarshalAs(UnmanagedType.Struct)] out object pvListOfLegendEntryTypes);

		/// <summary>
		/// Only the first argument is input; the COM object fills the eight outs, an int
		/// lGeometryTypes and seven BSTR strings.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		[DispId(2)]
		void GetLegendEntryInfo([In] [MarshalAs(UnmanagedType.BStr)] string bstrLegendEntryType, [MarshalAs(UnmanagedType.BStr)] out string pbstrDescription, [MarshalAs(UnmanagedType.BStr)] out string pbstrProgID, out int lGeometryTypes, [MarshalAs(UnmanagedType.BStr)] out string pbstrSmall, [MarshalAs(UnmanagedType.BStr)] out string pbstrMedium, [MarshalAs(UnmanagedType.BStr)] out string pbstrLarge, [MarshalAs(UnmanagedType.BStr)] out string pbstrMain, [MarshalAs(UnmanagedType.BStr)] out string pbstrPath);
	}
}
