/*
 * Binds managed code to a dispatch-only COM object that converts between text and numbers under a
 * unit and format specification. Value methods handle one double, and point methods handle three
 * coordinates X, Y and Z. The same constant type selects the kind of string in each parse method
 * and in its matching format method. Results come back through out parameters, not return values.
 * CopyTo takes another dispatch object as its target, and two table-row methods exchange the
 * settings with a caller-supplied array.
 */
using System;

namespace PCSS {
	/// <summary>
	/// ComImport with a Guid means instances come from COM, and calls go to the native object.
	/// InterfaceType 2 is InterfaceIsIDispatch, so each call is routed through IDispatch by the
	/// DispId on its member. Those ids, not the order of declaration, must match the type library.
	/// </summary>
	[System.Runtime.InteropServices.ComImport()]
	[System.Runtime.InteropServices.TypeLibType((short)4240)]
	[System.Runtime.InteropServices.InterfaceType((short)2)]
	[System.Runtime.InteropServices.Guid("2457B700-4E96-11CE-9CB5-08003601C1AF")]
	public interface UnitFormatSpec {
		#region IUnitFormatSpec Members

		/// <summary>
		/// Every member is InternalCall with PreserveSig, so the runtime forwards calls instead of
		/// running managed bodies, and strings cross as BSTR. ParseValueString turns ValueString
		/// into Value, ParsePointString fills X, Y and Z from one string, and FormatPointString
		/// goes the other way. GetPointDescription picks its text by both a point type and a
		/// description type. TypeLibFunc 64 hides the two table-row members from type browsers.
		/// FormatUnitFormatSpecTableRow marks its array In and Out so it can be filled, while
		/// LoadFromUnitFormatSpecTableRow only passes it in.
		/// </summary>
		[System.Runtime.InteropServices.DispId(100)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		void ParseValueString([System.Runtime.InteropServices.In()] CSValueStringConstants ValueStringType, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ValueString, out double Value);
		/// <DispId>101</DispId>
		[System.Runtime.InteropServices.DispId(101)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		void ParsePointString([System.Runtime.InteropServices.In()] CSPointStringConstants PointStringType, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string PointString, out double X, out double Y, out double Z);
		/// <DispId>102</DispId>
		[System.Runtime.InteropServices.DispId(102)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		void FormatValueString([System.Runtime.InteropServices.In()] CSValueStringConstants ValueStringType, [System.Runtime.InteropServices.In()] double Value, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ValueString);
		/// <DispId>103</DispId>
		[System.Runtime.InteropServices.DispId(103)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		void FormatPointString([System.Runtime.InteropServices.In()] CSPointStringConstants PointStringType, [System.Runtime.InteropServices.In()] double X, [System.Runtime.InteropServices.In()] double Y, [System.Runtime.InteropServices.In()] double Z, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string PointString);
		/// <DispId>104</DispId>
		[System.Runtime.InteropServices.DispId(104)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		void GetPointDescription([System.Runtime.InteropServices.In()] CSPointStringConstants PointStringType, [System.Runtime.InteropServices.In()] CSDescriptionConstants DescriptionType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string DescriptionString);
		/// <DispId>105</DispId>
		[System.Runtime.InteropServices.DispId(105)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		void CopyTo([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object UnitFormatSpecDest);
		/// <DispId>106</DispId>
		[System.Runtime.InteropServices.DispId(106)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		[System.Runtime.InteropServices.TypeLibFunc((short)64)]
		void FormatUnitFormatSpecTableRow([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] System.Array RowFormat);
		/// <DispId>107</DispId>
		[System.Runtime.InteropServices.DispId(107)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		[System.Runtime.InteropServices.TypeLibFunc((short)64)]
		void LoadFromUnitFormatSpecTableRow([System.Runtime.InteropServices.In()] System.Array RowFormat);

		#endregion IUnitFormatSpec Members
	}
}
