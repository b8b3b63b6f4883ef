/*
 * Declares a dual COM interface through which a caller hands an implementing object a change
 * callback, a style definition VARIANT and a recordset. It then asks the object to validate and to
 * restore or store defaults under a preference root. The members are hidden in the type library,
 * and the DispIds skip 4, so they must stay exactly as declared.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PView
{
	[TypeLibType(4304)]
	[Guid("09713484-9D72-11D5-9283-0000E22B9EF0")]
	[ComImport]
	public interface IGMStyleDefinitionControl
	{
		[DispId(1)]
		IGMChangeCallback Listener
		{
			[TypeLibFunc(64)]
			[DispId(1)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[TypeLibFunc(64)]
			[DispId(1)]
			[param: In]
			[param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		[DispId(2)]
		object StyleDefinition
		{
			[DispId(2)]
			[TypeLibFunc(64)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
			[TypeLibFunc(64)]
			[DispId(2)]
			[param: In]
			[param: MarshalAs(UnmanagedType.Struct)]
			set;
		}

		[DispId(3)]
		GDO.GRecordset Recordset
		{
			[DispId(3)]
			[TypeLibFunc(64)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[DispId(3)]
			[TypeLibFunc(64)]
			[param: In]
			[param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		/// <summary>
		/// Validate only returns a bool; what counts as valid is decided by the COM object.
		/// </summary>
		[DispId(5)]
		[TypeLibFunc(64)]
		bool Validate();

		/// <summary>
		/// RestoreDefaults and StoreDefaults take the same pair: a root preference BSTR and a
		/// preference-set object passed as IDispatch.
		/// </summary>
		[DispId(6)]
		[TypeLibFunc(64)]
		void RestoreDefaults([In] [MarshalAs(UnmanagedType.BStr)] string bstrRootPreference, [In] [MarshalAs(UnmanagedType.IDispatch)] object objPreferenceSet);

		[TypeLibFunc(64)]
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void StoreDefaults([In] [MarshalAs(UnmanagedType.BStr)] string bstrRootPreference, [In] [MarshalAs(UnmanagedType.IDispatch)] object objPreferenceSet);
	}
}
