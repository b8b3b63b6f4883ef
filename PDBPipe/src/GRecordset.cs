/*
 * Declares the COM interface for a recordset: its field collection, position flags, bookmarks,
 * record count and type, editing calls and cursor moves. Every member is implemented by the
 * runtime as a call into the COM object, so declaration order fixes the interface layout and must
 * not change. Errors that the server returns as failing HRESULTs come back as exceptions.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace GDO
{
	[Guid("BCBD18C0-72D2-11CF-8357-08003601E5F9")]
	[DefaultMember("GFields")]
	[ComImport, TypeLibType(4304)]
	public interface GRecordset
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
		/// A bool on a COM interface marshals as VARIANT_BOOL, where true is -1 and false is 0.
		/// </summary>
		[DispId(1610743809)]
		bool BOF
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743809)]
			get;
		}

		/// <summary>
		/// Bookmark is declared as a get and set method pair sharing one DispId instead of as a
		/// property, because the setter takes its array by reference. Callers use the two methods
		/// directly.
		/// </summary>
		[SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743810)]
		System.Array get_Bookmark();

		/// <summary>
		/// ppsach is passed by ref, so the caller must hold the array in a variable rather than
		/// pass an expression.
		/// </summary>
		[SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743810)]
		void set_Bookmark([In] ref System.Array ppsach);

		[DispId(1610743812)]
		bool Bookmarkable
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743812)]
			get;
		}

		[DispId(1610743813)]
		short EditMode
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743813)]
			get;
		}

		[DispId(1610743814)]
		bool EOF
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743814)]
			get;
		}

		/// <summary>
		/// LastModified comes back as an array, the same type that get_Bookmark returns.
		/// </summary>
		[DispId(1610743815)]
		Array LastModified
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743815)]
			get;
		}

		[DispId(1610743816)]
		string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743816)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		/// <summary>
		/// RecordCount is a 32-bit int, unlike the short Count on the collection interfaces.
		/// </summary>
		[DispId(1610743817)]
		int RecordCount
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743817)]
			get;
		}

		[DispId(1610743818)]
		short Type
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743818)]
			get;
		}

		[DispId(1610743819)]
		bool Updatable
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(1610743819)]
			get;
		}

		[DispId(1610743820)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void AddNew();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743821)]
		void CancelUpdate();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743822)]
		void Close();

		[DispId(1610743823)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void Delete();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743824)]
		void Edit();

		/// <summary>
		/// The extension is returned as an IDispatch pointer typed object, so its members are
		/// reached late-bound, for example through dynamic.
		/// </summary>
		[DispId(1610743825)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		object GetExtension([MarshalAs(UnmanagedType.BStr), In] string Name);

		/// <summary>
		/// Rows goes out as a VARIANT and the result comes back as a VARIANT typed object. The
		/// server decides its runtime type.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743826)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object GetRows([MarshalAs(UnmanagedType.Struct), In] object Rows);

		/// <summary>
		/// Rows is a signed int. StartBookmark is optional: if the caller leaves it out,
		/// Type.Missing is sent in its place.
		/// </summary>
		[DispId(1610743827)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void Move([In] int Rows, [Optional, MarshalAs(UnmanagedType.Struct), In] object StartBookmark);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743828)]
		void MoveFirst();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743829)]
		void MoveLast();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743830)]
		void MoveNext();

		[DispId(1610743831)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void MovePrevious();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610743832)]
		void Update();
	}
}
