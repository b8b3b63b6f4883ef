/*
 * Declares an index definition as a COM interop interface. It exposes the index's field collection
 * and read-write flags for nulls, primary, required and uniqueness, and it creates GField objects
 * that can be appended to that collection.
 */
using System.Reflection;
using System.Runtime.InteropServices;
using System;

namespace GDO
{
	/// <summary>
	/// GIndex Interface
	/// </summary>
	[ComImport]
	[DefaultMember("GFields")]
	[Guid("2FA9E2D0-76A7-11CF-8357-08003601E5F9")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual |
		TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface GIndex
	{
		/// <summary>
		/// DispId 0 and DefaultMember make GFields the default member, so default access on an
		/// index returns its field collection.
		/// </summary>
		[DispId(0)]
		GFields GFields { [DispId(0)][return : MarshalAs(UnmanagedType.Interface)] get; }
		[DispId(0x60020001)]
		bool IgnoreNulls { [DispId(0x60020001)] get; [DispId(0x60020001)][param : In] set; }
		[DispId(0x60020003)]
		string Name { [DispId(0x60020003)][return : MarshalAs(UnmanagedType.BStr)] 
			get; [DispId(0x60020003)][param : In, 
			MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x60020005)]
		bool Primary { [DispId(0x60020005)] get; [DispId(0x60020005)][param : In] 
			set; }
		[DispId(0x60020007)]
		bool Required { [DispId(0x60020007)] get; [DispId(0x60020007)][param : In] 
			set; }
		[DispId(0x60020009)]
		bool Unique { [DispId(0x60020009)] get; [DispId(0x60020009)][
			param : In] set; }
		/// <summary>
		/// All three arguments are optional VARIANTs. Any left out reach the native side as missing
		/// rather than null, so a field's name, type or size can be set afterwards through GField
		/// properties.
		/// </summary>
		[DispId(0x6002000B)][return : MarshalAs(UnmanagedType.Interface)]
		GField CreateField([In, MarshalAs(UnmanagedType.Struct), Optional] 
			object Name, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object Type, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object Size);
	}
}
