/*
 * Wraps a creatable COM function package. The declared methods step through it, reset it, validate
 * it and close it, and GetFunctionDefinition returns a VARIANT for a given function index. Calling
 * new creates the object named by the class Guid, and each extern method forwards to that object.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PDBPipe
{
	[ClassInterface(ClassInterfaceType.None), TypeLibType(18), Guid("75AF7870-4EE9-11D5-A406-080036872004"), DefaultMember("Value")]
	[ComImport]
	public class GeometryFunctionsClass : IGMCustomFunctionPackage, GeometryFunctions
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(6)]
		public extern virtual void MoveNext();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(7)]
		public extern virtual void Reset();

		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public extern virtual void Validate();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(9)]
		public extern virtual void Close();

		/// <summary>
		/// ActiveFunctionIndex is a 32-bit int, and the server decides the runtime type of the
		/// VARIANT result.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(14)]
		public extern virtual object GetFunctionDefinition([In] int ActiveFunctionIndex);
	}
}
