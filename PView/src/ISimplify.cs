/*
 * Declares a COM interface that takes raw geometry bytes under a feature id and writes them back
 * to an unmanaged buffer.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PView
{
	[Guid("F8813D00-BFC2-4E85-87CD-42E26D5188B7")]
	[TypeLibType(4176)]
	[ComConversionLoss]
	[ComImport]
	public interface ISimplify
	{
		/// <summary>
		/// ref byte passes the address of the buffer's first byte, so callers pass ref data[0].
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AddGeometry(ref byte DataPointer, int DataByteSize, ref int featureID);

		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetGeometry(int featureID, IntPtr DataPointer, ref int DataByteSize);
	}
}
