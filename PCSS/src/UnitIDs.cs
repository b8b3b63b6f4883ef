/*
 * Binds to a dispatch-only COM collection of integer ids that can be walked with foreach, indexed
 * through Item and counted with Count. Two write-only hidden properties, _UnitType and _Filter,
 * take a unit type and a filter value. Nothing declared here reads those two values back.
 */
using System;

namespace PCSS {
	/// <summary>
	/// DefaultMember names Item, so COM clients can index the object without spelling out Item.
	/// </summary>
	[System.Runtime.InteropServices.ComImport()]
	[System.Runtime.InteropServices.TypeLibType((short)4224)]
	[System.Runtime.InteropServices.InterfaceType((short)2)]
	[System.Runtime.InteropServices.Guid("116F4081-E3D7-11CF-AF86-08003601E529")]
	[System.Reflection.DefaultMember("Item")]
	public interface UnitIDs : System.Collections.IEnumerable
	{
		#region IUnitIDs Members

		/// <summary>
		/// DispId -4 is the standard new-enum id. The custom marshaler wraps the returned
		/// IEnumVARIANT as a .NET IEnumerator, which is what lets foreach work, and new hides
		/// IEnumerable.GetEnumerator behind this COM-bound version.
		/// </summary>
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[System.Runtime.InteropServices.DispId(-4)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		[System.Runtime.InteropServices.TypeLibFunc((short)64)]
		new System.Collections.IEnumerator GetEnumerator();
		/// <summary>
		/// DispId 0 is the COM default-value id, which matches DefaultMember, so an indexed access
		/// on the object calls Item(index) and gets an int back.
		/// </summary>
		[System.Runtime.InteropServices.DispId(0)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
		int Item([System.Runtime.InteropServices.In()] int index);

		#endregion IUnitIDs Members

		/// <summary>
		/// Only a getter is declared, so Count cannot be assigned from managed code.
		/// </summary>
		[System.Runtime.InteropServices.DispId(1)]
		int Count { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)][System.Runtime.InteropServices.DispId(1)] get; }
		/// <summary>
		/// There is only a setter, hidden by TypeLibFunc 64, so the current unit type cannot be
		/// read back through this interface.
		/// </summary>
		[System.Runtime.InteropServices.DispId(2)]
		UnitTypeConstants _UnitType { [param: System.Runtime.InteropServices.In()] [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)][System.Runtime.InteropServices.DispId(2)][System.Runtime.InteropServices.TypeLibFunc((short)64)] set; }
		/// <summary>
		/// This is setter-only and hidden like _UnitType. MarshalAs Struct sends the object as a
		/// VARIANT, so a boxed value of a VARIANT-compatible type can be passed.
		/// </summary>
		[System.Runtime.InteropServices.DispId(3)]
		object _Filter { [param: System.Runtime.InteropServices.In()][param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)][System.Runtime.InteropServices.DispId(3)][System.Runtime.InteropServices.TypeLibFunc((short)64)] set; }
	}
}
