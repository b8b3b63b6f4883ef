/*
 * Declares one field as a COM interop interface. It covers the field's Value, read-write schema
 * settings such as name, type, size and default, read-only source details, and chunk and extension
 * calls.
 */
using System.Reflection;
using System.Runtime.InteropServices;
using System;

namespace GDO
{
	/// <summary>
	/// GField Interface
	/// </summary>
	[ComImport]
	[DefaultMember("Value")]
	[Guid("A1596D10-7602-11CF-8357-08003601E5F9")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual |
		TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface GField
	{
		/// <summary>
		/// Value is a VARIANT in both directions. The managed type read back depends on what the
		/// native side stores, and assigned values are converted to a VARIANT by the marshaler.
		/// </summary>
		[DispId(0)]
		object Value { [DispId(0)][return : MarshalAs(UnmanagedType.Struct)] get; [DispId(0)][param : In, 
			MarshalAs(UnmanagedType.Struct)] set; }
		/// <summary>
		/// Each accessor of a read-write property is its own vtable entry. Adding or removing a get
		/// or set shifts every member declared after it.
		/// </summary>
		[DispId(0x60020002)]
		bool AllowZeroLength { [DispId(0x60020002)] get; 
			[DispId(0x60020002)][param : In] set; }
		[DispId(0x60020004)]
		int Attributes { [DispId(0x60020004)] get; [DispId(0x60020004)][param : In] 
			set; }
		[DispId(0x60020006)]
		int CollatingOrder { [DispId(0x60020006)] get; }
		[DispId(0x60020007)]
		object CoordSystemGUID { [DispId(0x60020007)][return : MarshalAs(UnmanagedType.Struct)] 
			get; [DispId(0x60020007)][param : In, MarshalAs(UnmanagedType.Struct)] 
			set; }
		[DispId(0x60020009)]
		bool DataUpdatable { [DispId(0x60020009)] get; }
		[DispId(0x6002000A)]
		string DefaultValue { [DispId(0x6002000A)][return : MarshalAs(UnmanagedType.BStr)] 
			get; [DispId(0x6002000A)][param : In, 
			MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x6002000C)]
		string Name { [DispId(0x6002000C)][return : MarshalAs(UnmanagedType.BStr)] 
			get; [DispId(0x6002000C)][param : In, MarshalAs(UnmanagedType.BStr)] 
			set; }
		[DispId(0x6002000E)]
		bool Required { [DispId(0x6002000E)] get; [DispId(0x6002000E)][param : In] 
			set; }
		[DispId(0x60020010)]
		int Size { [DispId(0x60020010)] get; [DispId(0x60020010)][param : In] 
			set; }
		/// <summary>
		/// These source properties have only getters, unlike the schema settings above them.
		/// </summary>
		[DispId(0x60020012)]
		string SourceDatabase { [DispId(0x60020012)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x60020013)]
		string SourceField { [DispId(0x60020013)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x60020014)]
		string SourceTable { [DispId(0x60020014)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x60020015)]
		int SubType { [DispId(0x60020015)] get; [DispId(0x60020015)][param : In] 
			set; }
		/// <summary>
		/// Type is 16-bit while SubType is 32-bit. Keep these widths, because changing them alters
		/// how values are marshaled.
		/// </summary>
		[DispId(0x60020017)]
		short Type { [DispId(0x60020017)] get; [DispId(0x60020017)][param : In] 
			set; }
		/// <summary>
		/// Val is passed as a VARIANT, so the marshaler converts whatever managed object is given.
		/// </summary>
		[DispId(0x60020019)]
		void AppendChunk([In, MarshalAs(UnmanagedType.Struct)] object Val);
		[DispId(0x6002001A)]
		int FieldSize();
		/// <summary>
		/// Offset and Bytes are plain 32-bit integers passed by value. The returned VARIANT's
		/// contents are defined by the native side.
		/// </summary>
		[DispId(0x6002001B)][return : MarshalAs(UnmanagedType.Struct)]
		object GetChunk([In] int Offset, [In] int Bytes);
		[DispId(0x6002001C)][return : MarshalAs(UnmanagedType.IDispatch)]
		object GetExtension([In, MarshalAs(UnmanagedType.BStr)] string Name);
	}
}
