/*
 * Describes one error entry from the native object model, exposing its description, number, source
 * and help references as read-only values.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace GDO
{
	/// <summary>
	/// GError Interface
	/// </summary>
	[ComImport]
	[DefaultMember("Description")]
	[Guid("1FEC0B90-7699-11CF-8357-08003601E5F9")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual |
		TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface GError
	{
		/// <summary>
		/// DispId 0 is the COM default value, matching DefaultMember, so default-member access on a
		/// GError yields Description.
		/// </summary>
		[DispId(0)]
		string Description { [DispId(0)][return : MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x60020001)]
		int Number { [DispId(0x60020001)] get; }
		[DispId(0x60020002)]
		string Source { [DispId(0x60020002)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x60020003)]
		string HelpFile { [DispId(0x60020003)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x60020004)]
		int HelpContext { [DispId(0x60020004)] get; }
	}
}
