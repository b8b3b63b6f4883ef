/*
 * Wraps a creatable COM hash array whose keys and values are both VARIANTs. Entries are set, read,
 * looked up, tested and removed by key. They are walked with an int position: GetFirst returns it
 * and GetNext takes and updates it by reference, so the walk's state lives in the caller's
 * variable. Calling new creates the object named by the class Guid.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PDBPipe
{
	[TypeLibType(18), Guid("097133B2-9D72-11D5-9283-0000E22B9EF0"), ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class HashArrayClass : DGMHashArray, HashArray
	{
		/// <summary>
		/// Key and value each go out as VARIANTs, so the .NET type of a key decides what the server
		/// sees; for example, the int 5 and the string "5" reach it as different VARIANTs.
		/// </summary>
		[DispId(2)]
		[TypeLibFunc((short)64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public extern virtual void SetAt([In, MarshalAs(UnmanagedType.Struct)] object vKey, [In, MarshalAs(UnmanagedType.Struct)] object vValue);

		[TypeLibFunc((short)64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(3)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public extern virtual object GetAt([MarshalAs(UnmanagedType.Struct), In] object vKey);

		/// <summary>
		/// Lookup returns a bool and writes into pvValue. Since pvValue is an out parameter, C#
		/// treats it as assigned after the call whatever the bool says.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc((short)64)]
		[DispId(4)]
		public extern virtual bool Lookup([In, MarshalAs(UnmanagedType.Struct)] object vKey, [MarshalAs(UnmanagedType.Struct)] out object pvValue);

		/// <summary>
		/// LookupKey sends only the key and returns a VARIANT_BOOL, which surfaces here as bool.
		/// </summary>
		[TypeLibFunc((short)64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(5)]
		public extern virtual bool LookupKey([MarshalAs(UnmanagedType.Struct), In] object vKey);

		[TypeLibFunc((short)64)]
		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public extern virtual void RemoveKey([MarshalAs(UnmanagedType.Struct), In] object vKey);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc((short)64)]
		[DispId(7)]
		public extern virtual void RemoveAll();

		[DispId(8)]
		[TypeLibFunc((short)64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public extern virtual int GetFirst();

		/// <summary>
		/// All three are ref parameters marshalled both in and out. Pass in plPosition the value
		/// from GetFirst or from the previous GetNext call, then read the key and value written
		/// back into pvKey and pvValue.
		/// </summary>
		[TypeLibFunc((short)64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(9)]
		public extern virtual void GetNext([In, Out] ref int plPosition, [Out, In, MarshalAs(UnmanagedType.Struct)] ref object pvKey, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object pvValue);
	}
}
