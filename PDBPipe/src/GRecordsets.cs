/*
 * Declares the COM recordset collection interface. On top of _IGCollection it adds only a
 * redeclared enumerator.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace GDO
{
	[Guid("6CF50B40-7126-11CF-8357-08003601E5F9")]
	[ComImport, TypeLibType(4304)]
	public interface GRecordsets : _IGCollection
	{
		/// <summary>
		/// new hides the GetEnumerator inherited from _IGCollection. DispId -4 together with the
		/// marshaler gives foreach an IEnumerator over the recordsets.
		/// </summary>
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[DispId(-4)]
		[TypeLibFunc((short)64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		new IEnumerator GetEnumerator();
	}
}
