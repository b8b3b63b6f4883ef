/*
 * Declares the managed bindings this program uses to reach COM objects. Classes marked ComImport
 * stand for creatable COM classes identified by their Guid, and interfaces marked ComImport
 * describe the contracts those objects expose. No method here has a managed body: class methods
 * are extern with InternalCall, and interface members are bare signatures, so the runtime forwards
 * each call to the COM object. Arguments are marshalled as the MarshalAs attributes say, for
 * example a VARIANT for object parameters marked Struct and an interface pointer for those marked
 * Interface. Collection interfaces expose an enumerator under dispatch id -4 so foreach works over
 * them, and event interfaces are paired with delegates of the same shape.
 */
namespace PDBPipe {
	/// <summary>
	/// Creating this class with new makes the runtime create the COM object registered under this
	/// Guid. ClassInterfaceType.None means no class interface is generated, so callers reach the
	/// object only through the interfaces it lists. TypeLibType 0x12 combines the CanCreate and
	/// Hidden type library flags.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Runtime.InteropServices.TypeLibType(0x12)]
	[System.Runtime.InteropServices.Guid("01419221-5EFA-11D5-9899-006097382AF3")]
	public class SpatialFilterWrapperClass : IGMCustomPipeWrapper, SpatialFilterWrapper {
		/// <summary>
		/// The custom pipe is passed as an IDispatch pointer, so the argument must be a COM object,
		/// or a managed object the runtime can expose through IDispatch. A failing HRESULT from the
		/// COM side is turned into a managed exception because no PreserveSig is set.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern void OnLoad([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pCustomPipe);
	}

}
namespace PDBPipe {
	/// <summary>
	/// DefaultMember names Value as the member late-bound callers reach when they use the object
	/// without naming a member. The Guid differs from TextFunctionsClass's by a single digit, so
	/// copying these blocks needs care.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Reflection.DefaultMember("Value")]
	[System.Runtime.InteropServices.Guid("75AF7876-4EE9-11D5-A406-080036872004")]
	[System.Runtime.InteropServices.TypeLibType(0x12)]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public class StatisticalFunctionsClass : IGMCustomFunctionPackage, StatisticalFunctions {
		/// <summary>
		/// These dispatch ids must match the COM type library, because late-bound calls are routed
		/// by id and not by name. Changing 6 to 7 here would send MoveNext calls to Reset.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(6)]
		public virtual extern void MoveNext();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(7)]
		public virtual extern void Reset();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(8)]
		public virtual extern void Validate();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(9)]
		public virtual extern void Close();
		/// <summary>
		/// The function is chosen by an integer index. Which indexes are valid is decided by the
		/// COM object, and the wrapper passes the int through unchanged. The VARIANT result arrives
		/// as a plain object, so callers must test or cast it before use.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(0x0E)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		public virtual extern object GetFunctionDefinition([System.Runtime.InteropServices.In] int ActiveFunctionIndex);
	}

}
namespace PDBPipe {
	/// <summary>
	/// Declares the same five members with the same dispatch ids (6, 7, 8, 9 and 0x0E) as
	/// StatisticalFunctionsClass. Code written against IGMCustomFunctionPackage can therefore drive
	/// either object in the same way.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Reflection.DefaultMember("Value")]
	[System.Runtime.InteropServices.TypeLibType(0x12)]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Runtime.InteropServices.Guid("75AF7875-4EE9-11D5-A406-080036872004")]
	public class TextFunctionsClass : IGMCustomFunctionPackage, TextFunctions {
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(6)]
		public virtual extern void MoveNext();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(7)]
		public virtual extern void Reset();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(8)]
		public virtual extern void Validate();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(9)]
		public virtual extern void Close();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(0x0E)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		public virtual extern object GetFunctionDefinition([System.Runtime.InteropServices.In] int ActiveFunctionIndex);
	}

}
namespace PDBPipe {
	/// <summary>
	/// TypeLibType 0x10 carries only the Hidden flag, unlike the 0x12 used on most other classes
	/// here. It implements _TraversalExtension, whose two bookmark methods it redeclares.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Runtime.InteropServices.TypeLibType(0x10)]
	[System.Runtime.InteropServices.Guid("0971344A-9D72-11D5-9283-0000E22B9EF0")]
	public class TraversalExtensionClass : _TraversalExtension, TraversalExtension {
		/// <summary>
		/// ComAliasName only records that the int is the RAWBOOKMARK typedef in the type library;
		/// in .NET it is an ordinary 32-bit int. The result comes back as a VARIANT, so its managed
		/// type depends on what the COM object stores in it.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(4)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		public virtual extern object GetInputBookmarks([System.Runtime.InteropServices.In, System.Runtime.InteropServices.ComAliasName("PDBPipe.RAWBOOKMARK")] int lRawBookmark);
		/// <summary>
		/// Unlike GetInputBookmarks, this also takes a GRecordset interface pointer. The result can
		/// therefore depend on which recordset is passed, as well as on the raw bookmark.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(5)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		public virtual extern object GetOutputBookmarks([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.ComAliasName("PDBPipe.RAWBOOKMARK")] int lRawBookmark);
	}

}
namespace PDBPipe {
	/// <summary>
	/// Also lists _TraversalExtension, so an instance can be used wherever that interface is
	/// expected, next to its own init interfaces.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.Guid("097134B9-9D72-11D5-9283-0000E22B9EF0")]
	[System.Runtime.InteropServices.TypeLibType(0x12)]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public class TraversalExtensionInitClass : _TraversalExtensionInit, TraversalExtensionInit, _TraversalExtension {
		/// <summary>
		/// These declarations carry no DispId. Calls made through the _TraversalExtension interface
		/// still use that interface's ids, 4 and 5.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		public virtual extern object GetInputBookmarks([System.Runtime.InteropServices.In, System.Runtime.InteropServices.ComAliasName("PDBPipe.RAWBOOKMARK")] int lRawBookmark);
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		public virtual extern object GetOutputBookmarks([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.ComAliasName("PDBPipe.RAWBOOKMARK")] int lRawBookmark);
	}

}
namespace PDBPipe {
	/// <summary>
	/// Holds plain managed constants and no COM binding. Because C# const values are copied into
	/// calling code at compile time, changing either value takes effect only after callers are
	/// rebuilt.
	/// </summary>
	[System.Runtime.InteropServices.TypeLibType(0x10)]
	public abstract class VLFPConstants {
		/// <summary>
		/// The two values are distinct, 1 against 2, so callers can tell the modes apart by an
		/// equality test.
		/// </summary>
		public const int gmvlfpInclusion = 1;
		public const int gmvlfpExclusion = 2;
	}

}
namespace PDBPipe {
	/// <summary>
	/// TypeLibType 2 is the CanCreate flag alone. DefaultMember marks InputRecordset as the member
	/// that late-bound callers reach by default.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Reflection.DefaultMember("InputRecordset")]
	[System.Runtime.InteropServices.TypeLibType(2)]
	[System.Runtime.InteropServices.Guid("82E7153B-89A7-49E7-8B9D-31E857413096")]
	public class ValueListFilterPipeClass : _DGMValueListFilter, ValueListFilterPipe {
		/// <summary>
		/// TypeLibFunc 64 is the Hidden flag: the method stays out of object browsers but can still
		/// be called. Its dispatch id, 10, matches the one on _DGMValueListFilter.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(10)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		public virtual extern void SetInitialBookmarks([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vBookmarks);
	}

}
namespace PDBPipe {
	/// <summary>
	/// Exposes a set of callbacks on one COM object. They take no state from managed code apart
	/// from their arguments, so anything they share between calls lives inside that object.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.Guid("7E84B333-AC6C-4049-90E8-2D434A50967C")]
	[System.Runtime.InteropServices.TypeLibType(0x12)]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public class ValueListFilterServiceClass : IValueListFilterService, ValueListFilterService {
		/// <summary>
		/// Both OnSave and OnLoad take an ExtendedPropertySet interface pointer. OnSave also
		/// returns a bool converted from the COM result, and what that bool means is set by the COM
		/// object.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743809)]
		public virtual extern bool OnSave([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743810)]
		public virtual extern void OnLoad([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
		/// <summary>
		/// OnClose, OnBeginCompletePass and OnEndCompletePass take no arguments, so they can only
		/// act on what the object already holds.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743811)]
		public virtual extern void OnClose();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743812)]
		public virtual extern void OnBeginCompletePass();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743813)]
		public virtual extern void OnEndCompletePass();
		/// <summary>
		/// Returns nothing. A problem the COM object reports through a failing HRESULT reaches the
		/// caller as an exception, since PreserveSig is not set.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743814)]
		public virtual extern void ValidateInputs([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pInputGRecordset);
		/// <summary>
		/// Returns a bool for the GRecordset passed in. Each call is independent at the managed
		/// level, so the caller decides what to do with each answer.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743815)]
		public virtual extern bool EvaluateRecord([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pInputGRecordset);
	}

}
namespace PDBPipe {
	/// <summary>
	/// Has the same shape as SpatialFilterWrapperClass, a single OnLoad taking an IDispatch pipe,
	/// but binds to a different Guid and implements ValueListFilterWrapper.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Runtime.InteropServices.TypeLibType(0x12)]
	[System.Runtime.InteropServices.Guid("B3AE0CDA-1AA5-4DC4-AA95-B9881806516A")]
	public class ValueListFilterWrapperClass : IGMCustomPipeWrapper, ValueListFilterWrapper {
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern void OnLoad([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pCustomPipe);
	}

}
namespace PDBPipe {
	/// <summary>
	/// TypeLibType 0x10D0 combines the Hidden, Dual, NonExtensible and Dispatchable flags. Because
	/// the interface is dual, the order of its members must match the COM vtable, and reordering
	/// them would bind calls to the wrong slots.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x10D0)]
	[System.Runtime.InteropServices.Guid("ED5882C0-CDE7-11CF-B631-080036730002")]
	public interface _DGMQueries : System.Collections.IEnumerable {
		/// <summary>
		/// Dispatch id -4 is the standard new-enumerator id. The custom marshaler wraps the
		/// returned IEnumVARIANT as a .NET IEnumerator, which lets foreach walk the collection.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[System.Runtime.InteropServices.DispId(-4)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743811)]
		void Append([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Query pQuery);
		/// <summary>
		/// The index is marshalled as a VARIANT, so a managed int or string is converted before the
		/// call. Which kinds of value the collection accepts is up to the COM object, and a failure
		/// HRESULT becomes an exception.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743812)]
		void Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object index);
	}

}
namespace PDBPipe {
	/// <summary>
	/// Mirrors _DGMQueries member for member, with QueryFolder in place of Query and the same
	/// dispatch ids.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x10D0)]
	[System.Runtime.InteropServices.Guid("7BD2C6F3-4324-11D0-AB67-08003601B92F")]
	public interface _DGMQueryFolders : System.Collections.IEnumerable {
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[System.Runtime.InteropServices.DispId(-4)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743811)]
		void Append([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] QueryFolder pQueryFolder);
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743812)]
		void Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object index);
	}

}
namespace PDBPipe {
	/// <summary>
	/// Unlike the other collections here, this one does not derive from IEnumerable, so it cannot
	/// be used with foreach. It offers only Append and Remove.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x10D0)]
	[System.Runtime.InteropServices.Guid("781ADEE0-1D38-11D0-AB35-08003601B92F")]
	public interface _DGMSortCriteriaColl {
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743810)]
		void Append([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] SortKey pSortCriteria);
		/// <summary>
		/// Takes a plain int position rather than a VARIANT, and hands a SortKey back through the
		/// out parameter. Callers must therefore pass a variable to receive it.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610743811)]
		void Remove([System.Runtime.InteropServices.In] int WhichOne, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] out SortKey ppSortCriteria);
	}

}
namespace PDBPipe {
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x10D0)]
	[System.Reflection.DefaultMember("InputRecordset")]
	[System.Runtime.InteropServices.Guid("C6430971-BD48-4A91-B264-3DD420A39A2C")]
	public interface _DGMValueListFilter {
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[System.Runtime.InteropServices.DispId(10)]
		void SetInitialBookmarks([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vBookmarks);
	}

}
namespace PDBPipe {
	/// <summary>
	/// TypeLibType 0x10C0 is Dual, NonExtensible and Dispatchable without Hidden, so this interface
	/// is visible in type browsers.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.Guid("53B99985-E7E7-11D4-A39A-080036872004")]
	[System.Reflection.DefaultMember("Value")]
	[System.Runtime.InteropServices.TypeLibType((short)0x10C0)]
	public interface _FunctionParameter {
		/// <summary>
		/// Here MoveNext, Reset and Validate use ids 7, 8 and 9, while the function package classes
		/// use 6, 7 and 8. Dispatch ids belong to each interface, so a shared method name does not
		/// mean a shared id.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(7)]
		void MoveNext();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(8)]
		void Reset();
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(9)]
		void Validate();
		/// <summary>
		/// Marked hidden with TypeLibFunc 64, but callable like the others.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[System.Runtime.InteropServices.DispId(10)]
		void DisableEvaluation();
	}

}
namespace PDBPipe {
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x10C0)]
	[System.Runtime.InteropServices.Guid("F543BED0-00E9-11D5-A3B4-080036872004")]
	public interface _FunctionParameters : System.Collections.IEnumerable {
		/// <summary>
		/// The only member is the new-enumerator method, so this interface exists to let foreach
		/// walk the parameters.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(-4)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();
	}

}
namespace PDBPipe {
	/// <summary>
	/// Redeclares GetEnumerator next to its own Append and Remove. In a ComImport interface, the
	/// declared members and their order are what the runtime binds to.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x10C0)]
	[System.Runtime.InteropServices.Guid("097133FF-9D72-11D5-9283-0000E22B9EF0")]
	public interface _GMRecordsets : GRecordsets {
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[System.Runtime.InteropServices.DispId(-4)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();
		/// <summary>
		/// Append and Remove use dispatch ids 3 and 4. Remove takes its index as a VARIANT, like
		/// the other VARIANT-indexed collections here.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(3)]
		void Append([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pObject);

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(4)]
		void Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vIndex);
	}

}
namespace PDBPipe {
	/// <summary>
	/// InterfaceType 1 is InterfaceIsIUnknown, so calls go through the vtable in declaration order
	/// and not through IDispatch. The methods come in Before and After pairs for append and remove.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x90)]
	[System.Runtime.InteropServices.InterfaceType(1)]
	[System.Runtime.InteropServices.Guid("0971342F-9D72-11D5-9283-0000E22B9EF0")]
	public interface _GMRecordsetsEvents {
		/// <summary>
		/// The cancel flag is an out parameter, so the handler's answer travels back to the COM
		/// caller. C# requires every handler to assign it on each return path.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void BeforeAppend([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset, out bool vbCanceled);
		/// <summary>
		/// Here vbCanceled is an input, so a handler can read it but cannot change it. The
		/// parameter order is also reversed relative to BeforeAppend: the flag comes first, then
		/// the recordset.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void AfterAppend([System.Runtime.InteropServices.In] bool vbCanceled, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset);
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void BeforeRemove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset, out bool vbCanceled);
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void AfterRemove([System.Runtime.InteropServices.In] bool vbCanceled, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset);
	}

	/// <summary>
	/// ComVisible(false) keeps these delegates out of COM type export. Each one copies its
	/// interface method exactly, including the swapped flag and recordset order, and a handler with
	/// the order changed would not match.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _GMRecordsetsEvents_AfterAppendEventHandler([System.Runtime.InteropServices.In] bool vbCanceled, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset);
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _GMRecordsetsEvents_AfterRemoveEventHandler([System.Runtime.InteropServices.In] bool vbCanceled, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset);
	/// <summary>
	/// Like BeforeAppend, this delegate's flag is out, so each handler bound to it must assign a
	/// value before returning.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _GMRecordsetsEvents_BeforeAppendEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset, out bool vbCanceled);
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _GMRecordsetsEvents_BeforeRemoveEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset, out bool vbCanceled);
}
namespace PDBPipe {
	/// <summary>
	/// Serves as the base enumerable contract; its only member is the new-enumerator method.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x10D0)]
	[System.Runtime.InteropServices.Guid("3BD80880-7126-11CF-8357-08003601E5F9")]
	public interface _IGCollection : System.Collections.IEnumerable {
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(-4)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();
	}

}
namespace PDBPipe {
	/// <summary>
	/// Extends _IGCollection and redeclares GetEnumerator first, keeping the vtable slot order the
	/// COM side expects for this dual interface.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.Guid("05F57EB0-720B-11CF-8357-08003601E5F9")]
	[System.Runtime.InteropServices.TypeLibType((short)0x10D0)]
	public interface _IGDynaCollection : _IGCollection {
		/// <summary>
		/// Count is a short, so values run from -32768 to 32767. Widening it to int loses nothing.
		/// </summary>
		[System.Runtime.InteropServices.DispId(0x60020000)]
		short Count {
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
			[System.Runtime.InteropServices.DispId(0x60020000)]
			get;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(-4)]
		[System.Runtime.InteropServices.TypeLibFunc(64)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Items are passed as IDispatch pointers, so each one must be reachable through IDispatch.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(0x60030000)]
		void Append([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Object);

		/// <summary>
		/// Removes by name, passed as a BSTR, rather than by a VARIANT index as the other
		/// collections here do.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(0x60030001)]
		void Delete([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name);
	}

}
namespace PDBPipe {
	/// <summary>
	/// An IUnknown-based event interface with a single callback.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.InterfaceType(1)]
	[System.Runtime.InteropServices.Guid("0971344B-9D72-11D5-9283-0000E22B9EF0")]
	[System.Runtime.InteropServices.TypeLibType((short)0x190)]
	public interface _IndexCachePipeEvents
	{
		/// <summary>
		/// The count arrives as a 32-bit signed int. The handler answers through the out flag,
		/// which C# requires it to assign before returning.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void RecordProcessed([System.Runtime.InteropServices.In] int NumberOfRecordsProcessed, out bool pvbCancelRemainingRecords);
	}

	/// <summary>
	/// Matches RecordProcessed exactly, so handlers attached through this delegate carry the same
	/// out obligation.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _IndexCachePipeEvents_RecordProcessedEventHandler([System.Runtime.InteropServices.In] int NumberOfRecordsProcessed, out bool pvbCancelRemainingRecords);
}
namespace PDBPipe {
	/// <summary>
	/// TraversalExtensionClass and TraversalExtensionInitClass both implement this interface, so
	/// either one can be driven through it.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType((short)0x10D0)]
	[System.Runtime.InteropServices.Guid("09713449-9D72-11D5-9283-0000E22B9EF0")]
	public interface _TraversalExtension {
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(4)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		object GetInputBookmarks([System.Runtime.InteropServices.In, System.Runtime.InteropServices.ComAliasName("PDBPipe.RAWBOOKMARK")] int lRawBookmark);

		/// <summary>
		/// A trailing declaration with dispatch id 5. Like GetInputBookmarks, with id 4, it returns
		/// a VARIANT whose contents depend on the COM object.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(5)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		object GetOutputBookmarks([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GRecordset pGRecordset, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.ComAliasName("PDBPipe.RAWBOOKMARK")] int lRawBookmark);

	}

}
