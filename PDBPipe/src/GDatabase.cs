/*
 * Declares the COM interop view of a database object, found through QueryInterface using the
 * interface ID in the Guid attribute when a runtime wrapper is cast to GDatabase. Read-only
 * properties report settings and hand out the GErrors, GRecordsets and GTableDefs collections.
 * Methods open, create and close the database, build a GTableDef, open a GRecordset and issue
 * BeginTrans, CommitTrans and Rollback.
 */
using System;
using System.Runtime.InteropServices;

namespace GDO
{
	/// <summary>
	/// GDatabase Interface
	/// </summary>
	[ComImport]
	[Guid("6946F650-78F6-11CF-83FC-080036830302")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual |
		TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface GDatabase
	{
		/// <summary>
		/// With no InterfaceType attribute the runtime treats this as a dual interface and makes
		/// early-bound calls through vtable slots in declaration order. Reordering, inserting or
		/// removing members breaks those calls even when every DispId is still correct.
		/// </summary>
		[DispId(0x60020000)]
		int CollatingOrder { [DispId(0x60020000)] get; }
		/// <summary>
		/// BStr marshaling turns the returned COM string into a managed string.
		/// </summary>
		[DispId(0x60020001)]
		string Connect { [DispId(0x60020001)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x60020002)]
		string GAliasTable { [DispId(0x60020002)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x60020003)]
		GErrors GErrors { [DispId(0x60020003)][return : MarshalAs(UnmanagedType.Interface)] 
			get; }
		[DispId(0x60020004)]
		GRecordsets GRecordsets { [DispId(0x60020004)][return : MarshalAs(UnmanagedType.Interface)] 
			get; }
		[DispId(0x60020005)]
		GTableDefs GTableDefs { [DispId(0x60020005)][return : MarshalAs(UnmanagedType.Interface)] 
			get; }
		[DispId(0x60020006)]
		string Name { [DispId(0x60020006)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x60020007)]
		bool SchemaUpdatable { [DispId(0x60020007)] get; }
		[DispId(0x60020008)]
		int SQLConformance { [DispId(0x60020008)] get; }
		[DispId(0x60020009)]
		bool Transactions { [DispId(0x60020009)] get; }
		[DispId(0x6002000A)]
		bool Updatable { [DispId(0x6002000A)] get; }
		[DispId(0x6002000B)]
		string Version { [DispId(0x6002000B)][return : MarshalAs(UnmanagedType.BStr)] 
			get; }
		[DispId(0x6002000C)]
		void BeginTrans();
		/// <summary>
		/// Hidden in the type library. Entry is an optional VARIANT that C# callers may leave out.
		/// </summary>
		[DispId(0x6002000D), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		void ClearModificationLog([In, MarshalAs(UnmanagedType.Struct), Optional] 
			object Entry);
		[DispId(0x6002000E)]
		void Close();
		[DispId(0x6002000F)]
		void CommitTrans();
		[DispId(0x60020010)]
		void CreateDatabase([In, MarshalAs(UnmanagedType.BStr)] string Name, 
			[In, MarshalAs(UnmanagedType.BStr)] string locale);
		/// <summary>
		/// Name is a required VARIANT rather than a BStr, so any value COM can carry in a VARIANT
		/// can be passed.
		/// </summary>
		[DispId(0x60020011)][return : MarshalAs(UnmanagedType.Interface)]
		GTableDef CreateTableDef([In, MarshalAs(UnmanagedType.Struct)] object Name);
		/// <summary>
		/// The result is a bare IDispatch. Callers reach its members through late binding or by
		/// casting to a known interface.
		/// </summary>
		[DispId(0x60020012)][return : MarshalAs(UnmanagedType.IDispatch)]
		object GetExtension([In, MarshalAs(UnmanagedType.BStr)] string Name);
		[DispId(0x60020013)]
		void OpenDatabase([In, MarshalAs(UnmanagedType.BStr)] string Name, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object exclusive, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object @readonly, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object ModTrack, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object Source);
		/// <summary>
		/// Name is the only required argument. The optional VARIANTs can be supplied by name so
		/// that earlier ones can be skipped.
		/// </summary>
		[DispId(0x60020014)][return : MarshalAs(UnmanagedType.Interface)]
		GRecordset OpenRecordset([In, MarshalAs(UnmanagedType.BStr)] string Name, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object Type, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object options, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object SpatialOp, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object SpatialGeometryFilter, 
			[In, MarshalAs(UnmanagedType.Struct), Optional] 
			object GeometryFieldName);
		[DispId(0x60020015)]
		void Rollback();
	}
}
