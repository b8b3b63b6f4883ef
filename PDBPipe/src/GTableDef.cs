/*
 * Declares the COM interface for a table definition. It exposes the table's field and index
 * collections, its creation and update stamps, a Name that can be set, its record count and
 * whether it is updatable. It also creates new fields and indexes and returns extensions. Calls go
 * into the COM object in declaration order, and GFields at DispId 0 is the default member.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace GDO
{
	[DefaultMember("GFields")]
	[Guid("9C76DF90-76A1-11CF-8357-08003601E5F9")]
	[TypeLibType(4304)]
	[ComImport]
	public interface GTableDef
	{
		[DispId(0)]
		GFields GFields
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(0)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// Returns the GIndexes collection interface, whose Count, Append, Delete and indexer then
		/// act on this table's indexes.
		/// </summary>
		[DispId(1610743809)]
		GIndexes GIndexes
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743809)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// Both stamps come back as VARIANT values typed object, and their runtime type depends on
		/// what the server puts in the VARIANT, so check the type before casting.
		/// </summary>
		[DispId(1610743810)]
		object DateCreated
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743810)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		[DispId(1610743811)]
		object LastUpdated
		{
			[return: MarshalAs(UnmanagedType.Struct)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743811)]
			get;
		}

		/// <summary>
		/// Name is the only property here with a setter, and both directions carry the string as a
		/// BSTR.
		/// </summary>
		[DispId(1610743812)]
		string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743812)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[param: In]
			[param: MarshalAs(UnmanagedType.BStr)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743812)]
			set;
		}

		[DispId(1610743814)]
		int RecordCount
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743814)]
			get;
		}

		[DispId(1610743815)]
		bool Updatable
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743815)]
			get;
		}

		/// <summary>
		/// All three arguments are optional VARIANTs, and any that are left out are sent as
		/// Type.Missing. A value that is supplied gets its VARIANT type from its .NET type; for
		/// example, a short becomes a 2-byte integer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743816)]
		[return: MarshalAs(UnmanagedType.Interface)]
		GField CreateField([Optional, MarshalAs(UnmanagedType.Struct), In] object Name, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Type, [Optional, MarshalAs(UnmanagedType.Struct), In] object Size);

		/// <summary>
		/// The name is an optional VARIANT, and the result arrives as a GIndex interface pointer.
		/// </summary>
		[DispId(1610743817)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		GIndex CreateIndex([Optional, MarshalAs(UnmanagedType.Struct), In] object Name);

		/// <summary>
		/// Returns an IDispatch pointer typed object, so its members are reached late-bound.
		/// </summary>
		[DispId(1610743818)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		object GetExtension([MarshalAs(UnmanagedType.BStr), In] string Name);
	}
}
