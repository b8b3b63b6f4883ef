/*
 * Declares a dual COM service keyed by style type names. GetStyleTypes returns the names as a
 * VARIANT, and each other method takes one of those names to produce a StyleDefinition, a
 * description or help details. Every result comes back through out parameters rather than return
 * values.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PView
{
	[TypeLibType(4304)]
	[Guid("4060FF26-EB46-4F61-9E63-40DB77C54CBE")]
	[ComImport]
	public interface IStyleService
	{
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetStyleTypes([MarshalAs(UnmanagedType.Struct)] out object pvListOfStyleTypes);

		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetStyle([In] [MarshalAs(UnmanagedType.BStr)] string bstrStyleType, [MarshalAs(UnmanagedType.Interface)] out StyleDefinition ppStyleDefinition);

		[DispId(3)]
		[TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetStyleDescription([In] [MarshalAs(UnmanagedType.BStr)] string bstrStyleType, [MarshalAs(UnmanagedType.BStr)] out string pbstrDescription);

		/// <summary>
		/// Takes a control type besides the style type and returns a help file name and an int help
		/// id.
		/// </summary>
		[DispId(4)]
		[TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetStyleHelpInformation([In] [MarshalAs(UnmanagedType.BStr)] string bstrStyleType, [In] [MarshalAs(UnmanagedType.BStr)] string bstrControlType, [MarshalAs(UnmanagedType.BStr)] out string pbstrHelpFileName, out int plHelpID);
	}
}
