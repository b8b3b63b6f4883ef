using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PDBPipe
{
	/// <summary>
	///The FieldDefinitionsClass coclass exposes the following interfaces:
	///	DGMFieldDefinitions
	///	FieldDefinitions
	/// </summary>
	[ComImportAttribute()]
	[GuidAttribute("BA359917-A152-43B4-AE25-EE3BDC4BC078")]
	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	[TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
	public class FieldDefinitionsClass : DGMFieldDefinitions, FieldDefinitions, System.Collections.IEnumerable
	{
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual System.Collections.IEnumerator GetEnumerator();
		
		/// <summary>
		///Add method.
		/// </summary>
		/// <param name="bstrInputName">
		///An input parameter of type string This parameter is passed by value.
		/// </param>
		/// <returns>
		///An object of type FieldDefinition.
		/// </returns>
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual FieldDefinition Add([In()] [MarshalAs(UnmanagedType.BStr)] string bstrInputName);
		
		/// <summary>
		///Delete method.
		/// </summary>
		/// <param name="bstrInputName">
		///An input parameter of type string This parameter is passed by value.
		/// </param>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void Delete([In()] [MarshalAs(UnmanagedType.BStr)] string bstrInputName);
		
		/// <summary>
		///Move method.
		/// </summary>
		/// <param name="bstrInputName">
		///An input parameter of type string This parameter is passed by value.
		/// </param>
		/// <param name="vBeforeIndex">
		///An optional input parameter of type object This parameter is passed by value.
		/// </param>
		/// <param name="vAfterIndex">
		///An optional input parameter of type object This parameter is passed by value.
		/// </param>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void Move([In()] [MarshalAs(UnmanagedType.BStr)] string bstrInputName, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object vBeforeIndex, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object vAfterIndex);
	}
	
	/// <summary>
	///FieldListModeConstants constants.
	/// </summary>
	[GuidAttribute("097133AF-9D72-11D5-9283-0000E22B9EF0")]
	public enum FieldListModeConstants
	{
		/// <summary>
		///Constant gmsppExcludeFields with value 1
		/// </summary>
		gmsppExcludeFields = 1,
		
		/// <summary>
		///Constant gmsppIncludeFields with value 2
		/// </summary>
		gmsppIncludeFields = 2,
	}

	/// <summary>
	///The FilterIterator interface.
	/// </summary>
	[ComImportAttribute()]
	[GuidAttribute("09713386-9D72-11D5-9283-0000E22B9EF0")]
	[TypeLibTypeAttribute(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDispatchable)]
	public interface FilterIterator
	{
		/// <summary>
		///Property GeometryFieldName of the FilterIterator interface.
		/// </summary>
		[DispId(1)]
		string GeometryFieldName
		{
			/// <summary>
			///Property GeometryFieldName of the FilterIterator interface.
			/// </summary>
			[return: MarshalAs(UnmanagedType.BStr)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			/// <summary>
			///Property GeometryFieldName of the FilterIterator interface.
			/// </summary>
			[param: In()]
			[param: MarshalAs(UnmanagedType.BStr)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}



		/// <summary>
		///Property RangeOfAllGeometry of the FilterIterator interface.
		/// </summary>
		[DispId(2)]
		object RangeOfAllGeometry { [return: MarshalAs(UnmanagedType.Struct)] [TypeLibFunc(((short)(64)))] [MethodImpl(MethodImplOptions.InternalCall)] get; }

		/// <summary>
		///Property RangeOfSpatialFilter of the FilterIterator interface.
		/// </summary>
		[DispId(3)]
		object RangeOfSpatialFilter
		{
			/// <summary>
			///Property RangeOfSpatialFilter of the FilterIterator interface.
			/// </summary>
			[return: MarshalAs(UnmanagedType.Struct)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			/// <summary>
			///Property RangeOfSpatialFilter of the FilterIterator interface.
			/// </summary>
			[param: In()]
			[param: MarshalAs(UnmanagedType.Struct)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		/// <summary>
		///Property RangeOfCurrentGeometry of the FilterIterator interface.
		/// </summary>
		[DispId(4)]
		object RangeOfCurrentGeometry { [return: MarshalAs(UnmanagedType.Struct)] [TypeLibFunc(((short)(64)))] [MethodImpl(MethodImplOptions.InternalCall)] get; }

		/// <summary>
		///Property AttributeFilter of the FilterIterator interface.
		/// </summary>
		[DispId(5)]
		string AttributeFilter
		{
			/// <summary>
			///Property AttributeFilter of the FilterIterator interface.
			/// </summary>
			[return: MarshalAs(UnmanagedType.BStr)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			/// <summary>
			///Property AttributeFilter of the FilterIterator interface.
			/// </summary>
			[param: In()]
			[param: MarshalAs(UnmanagedType.BStr)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}


		/// <summary>
		///Property AttributeFilterArguments of the FilterIterator interface.
		/// </summary>
		[DispId(6)]
		object AttributeFilterArguments
		{
			/// <summary>
			///Property AttributeFilterArguments of the FilterIterator interface.
			/// </summary>
			[return: MarshalAs(UnmanagedType.Struct)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			/// <summary>
			///Property AttributeFilterArguments of the FilterIterator interface.
			/// </summary>
			[param: In()]
			[param: MarshalAs(UnmanagedType.Struct)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		/// <summary>
		///Property SortKeys of the FilterIterator interface.
		/// </summary>
		[DispId(7)]
		SortKeys SortKeys { [return: MarshalAs(UnmanagedType.Interface)] [TypeLibFunc(((short)(64)))] [MethodImpl(MethodImplOptions.InternalCall)] get; }



		/// <summary>
		///Property BOF of the FilterIterator interface.
		/// </summary>
		[DispId(8)]
		bool BOF { [TypeLibFunc(((short)(64)))] [MethodImpl(MethodImplOptions.InternalCall)] get; }

		/// <summary>
		///Property EOF of the FilterIterator interface.
		/// </summary>
		[DispId(9)]
		bool EOF { [TypeLibFunc(((short)(64)))] [MethodImpl(MethodImplOptions.InternalCall)] get; }

		/// <summary>
		///Property RecordCount of the FilterIterator interface.
		/// </summary>
		[DispId(10)]
		int RecordCount { [TypeLibFunc(((short)(64)))] [MethodImpl(MethodImplOptions.InternalCall)] get; }

		/// <summary>
		///MoveFirst method of the FilterIterator interface.
		/// </summary>
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void MoveFirst();

		/// <summary>
		///MoveNext method of the FilterIterator interface.
		/// </summary>
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void MoveNext();

		/// <summary>
		///MovePrevious method of the FilterIterator interface.
		/// </summary>
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void MovePrevious();

	/// <summary>
	///MoveLast method of the FilterIterator interface.
	/// </summary>
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void MoveLast();

	/// <summary>
	///Property RAWBOOKMARK of the FilterIterator interface.
	/// </summary>
	[ComAliasName("PDBPipe.RAWBOOKMARK")]
	[DispId(15)]
	int RAWBOOKMARK
	{
		[return: ComAliasName("PDBPipe.RAWBOOKMARK")]
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		get;
		[param: In()]
		[param: ComAliasName("PDBPipe.RAWBOOKMARK")]
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		set;
	}


		/// <summary>
		///Property GFields of the FilterIterator interface.
		/// </summary>
		[DispId(16)]
		GFields GFields
		{
			/// <summary>
			///Property GFields of the FilterIterator interface.
			/// </summary>
			[return: MarshalAs(UnmanagedType.Interface)]
			[TypeLibFunc(((short)(64)))]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

	}
	
	/// <summary>
	///The FunctionParameterClass coclass exposes the following interfaces:
	///	_FunctionParameter
	///	FunctionParameter
	/// </summary>
	[ComImportAttribute()]
	[GuidAttribute("614A001E-6F72-6C73-6176-4A61686F6461")]
	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	[DefaultMemberAttribute("Value")]
	public class FunctionParameterClass : _FunctionParameter, FunctionParameter
	{
		/// <summary>
		///MoveNext method.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void MoveNext();
		
		/// <summary>
		///Reset method.
		/// </summary>
		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void Reset();
		
		/// <summary>
		///Validate method.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void Validate();
		
		/// <summary>
		///DisableEvaluation method.
		/// </summary>
		[DispId(10)]
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void DisableEvaluation();
	}

	/// <summary>
	///The FunctionParametersClass coclass exposes the following interfaces:
	///	_FunctionParameters
	///	FunctionParameters
	/// </summary>
	[ComImportAttribute()]
	[GuidAttribute("614A001D-6F72-6C73-6176-4A61686F6461")]
	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	public class FunctionParametersClass : _FunctionParameters, FunctionParameters, System.Collections.IEnumerable
	{
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual System.Collections.IEnumerator GetEnumerator();
	}
	
	/// <summary>
	///The FunctionalAttributeClass coclass exposes the following interfaces:
	///	DGMFunctionalAttribute
	///	FunctionalAttribute
	///	IGMFunctionalAttributeCallback
	/// </summary>
	[ComImportAttribute()]
	[GuidAttribute("395EE350-0120-11D5-A3B6-080036872004")]
	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	[TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
	public class FunctionalAttributeClass : DGMFunctionalAttribute, FunctionalAttribute, IGMFunctionalAttributeCallback
	{
		/// <summary>
		///MoveNext method.
		/// </summary>
		[DispId(10)]
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void MoveNext();

	/// <summary>
	///Reset method.
	/// </summary>
	[DispId(11)]
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void Reset();

	/// <summary>
	///Validate method.
	/// </summary>
	[DispId(12)]
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void Validate();

	/// <summary>
	///BeginItems method.
	/// </summary>
	[DispId(13)]
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void BeginItems();

	/// <summary>
	///ProcessItem method.
	/// </summary>
	[DispId(14)]
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void ProcessItem();

	/// <summary>
	///Close method.
	/// </summary>
	[DispId(17)]
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void Close();

	/// <summary>
	///BindInputFields method.
	/// </summary>
	/// <param name="pFields">
	///An input parameter of type object This parameter is passed by value.
	/// </param>
	/// <param name="bstrGroupName">
	///An input parameter of type string This parameter is passed by value.
	/// </param>
	/// <param name="bIsMultipleValues">
	///An input parameter of type bool This parameter is passed by value.
	/// </param>
	[DispId(18)]
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void BindInputFields([In()] [MarshalAs(UnmanagedType.IDispatch)] object pFields, [In()] [MarshalAs(UnmanagedType.BStr)] string bstrGroupName, [In()] bool bIsMultipleValues);

	/// <summary>
	///UnbindAll method.
	/// </summary>
	[DispId(19)]
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void UnbindAll();
	
	/// <summary>
	///BindArguments method.
	/// </summary>
	/// <param name="vArgumentValues">
	///An input parameter of type object This parameter is passed by value.
	/// </param>
	[DispId(20)]
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void BindArguments([In()] [MarshalAs(UnmanagedType.Struct)] object vArgumentValues);

	/// <summary>
	///CanHandleFunction method.
	/// </summary>
	/// <param name="pDGMFunctionalAttribute">
	///An input parameter of type FunctionalAttribute This parameter is passed by value.
	/// </param>
	/// <param name="bstrExpression">
	///An input parameter of type string This parameter is passed by value.
	/// </param>
	/// <returns>
	///An int.
	/// </returns>
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual int CanHandleFunction([In()] [MarshalAs(UnmanagedType.Interface)] FunctionalAttribute pDGMFunctionalAttribute, [In()] [MarshalAs(UnmanagedType.BStr)] string bstrExpression);

   /// <summary>
   ///ValidateChanges method.
    /// </summary>
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void ValidateChanges();
	}

	public abstract class FunctionalAttributeConstants
	{
		/// <summary>
		///Constant NewLine with value '\r\n'
		/// </summary>
		[MarshalAs(UnmanagedType.BStr)]
		public const string NewLine = "\\r\\n";
	}

	/// <summary>
	///The FunctionalAttributesClass coclass exposes the following interfaces:
	///	DGMFunctionalAttributes
	///	FunctionalAttributes
	///	IGMFunctionalAttributeCallback
	/// </summary>
	[ComImportAttribute()]
	[GuidAttribute("395EE351-0120-11D5-A3B6-080036872004")]
	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	[TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
	public class FunctionalAttributesClass : DGMFunctionalAttributes, FunctionalAttributes, IGMFunctionalAttributeCallback, System.Collections.IEnumerable
	{
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual System.Collections.IEnumerator GetEnumerator();
		
		/// <summary>
		///Append method.
		/// </summary>
		/// <param name="pFunctionalAttribute">
		///An input parameter of type FunctionalAttribute This parameter is passed by value.
		/// </param>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void Append([In()] [MarshalAs(UnmanagedType.Interface)] FunctionalAttribute pFunctionalAttribute);
		
		/// <summary>
		///Remove method.
		/// </summary>
		/// <param name="lIndex">
		///An input parameter of type int This parameter is passed by value.
		/// </param>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void Remove([In()] int lIndex);
		
		/// <summary>
		///CanHandleFunction method.
		/// </summary>
		/// <param name="pDGMFunctionalAttribute">
		///An input parameter of type FunctionalAttribute This parameter is passed by value.
		/// </param>
		/// <param name="bstrExpression">
		///An input parameter of type string This parameter is passed by value.
		/// </param>
		/// <returns>
		///An int.
		/// </returns>
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual int CanHandleFunction([In()] [MarshalAs(UnmanagedType.Interface)] FunctionalAttribute pDGMFunctionalAttribute, [In()] [MarshalAs(UnmanagedType.BStr)] string bstrExpression);

   /// <summary>
   ///ValidateChanges method.
    /// </summary>
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void ValidateChanges();
	}

	/// <summary>
	///The FunctionalAttributesPipeClass coclass exposes the following interfaces:
	///	DGMFunctionalAttributesPipe
	///	FunctionalAttributesPipe
	///	IGMFunctionalAttributeCallback
	/// </summary>
	[ComImportAttribute()]
	[GuidAttribute("DC96BB92-F098-11D4-A3A4-080036872004")]
	[ClassInterfaceAttribute(ClassInterfaceType.None)]
	[TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
	public class FunctionalAttributesPipeClass : DGMFunctionalAttributesPipe, FunctionalAttributesPipe, IGMFunctionalAttributeCallback
	{
		/// <summary>
		///CanHandleFunction method.
		/// </summary>
		/// <param name="pDGMFunctionalAttribute">
		///An input parameter of type FunctionalAttribute This parameter is passed by value.
		/// </param>
		/// <param name="bstrExpression">
		///An input parameter of type string This parameter is passed by value.
		/// </param>
		/// <returns>
		///An int.
		/// </returns>
		[TypeLibFunc(((short)(64)))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual int CanHandleFunction([In()] [MarshalAs(UnmanagedType.Interface)] FunctionalAttribute pDGMFunctionalAttribute, [In()] [MarshalAs(UnmanagedType.BStr)] string bstrExpression);

   /// <summary>
   ///ValidateChanges method.
    /// </summary>
	[TypeLibFunc(((short)(64)))]
	[MethodImpl(MethodImplOptions.InternalCall)]
	public extern virtual void ValidateChanges();
	}

	/// <summary>
	///GCSBaseStorageConstants constants.
	/// </summary>
	[TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
	public abstract class GCSBaseStorageConstants
	{
		[TypeLibVar((short)(64))]
		public const short gdbbsProjected = ((short)(0));
		[TypeLibVar((short)(64))]
		public const short gdbbsGeographic = ((short)(1));
		[TypeLibVar((short)(64))]
		public const short gdbbsGeocentric = ((short)(2));
	}

	/// <summary>
	///GCSChamberlinTrimetricConstants constants.
	/// </summary>
	[TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
	public abstract class GCSChamberlinTrimetricConstants
	{
		/// <summary>
		///Constant gdbctOriginUserSpecified with value 0
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbctOriginUserSpecified = ((short)(0));
		
		/// <summary>
		///Constant gdbctOriginAutomatic with value 1
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbctOriginAutomatic = ((short)(1));
	}

	/// <summary>
	///GCSEllipsoidConstants constants.
	/// </summary>
	[TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
	public abstract class GCSEllipsoidConstants
	{
		/// <summary>
		///Constant gdbeUndefined with value 0
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeUndefined = ((short)(0));
		
		/// <summary>
		///Constant gdbeGRS80 with value 1
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeGRS80 = ((short)(1));
		
		/// <summary>
		///Constant gdbeWGS72 with value 2
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeWGS72 = ((short)(2));
		
		/// <summary>
		///Constant gdbeAussyNationalSAmerica69 with value 3
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeAussyNationalSAmerica69 = ((short)(3));
		
		/// <summary>
		///Constant gdbeAustralianNational with value 3
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeAustralianNational = ((short)(3));
		
		/// <summary>
		///Constant gdbeKrassovsky with value 4
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeKrassovsky = ((short)(4));
		
		/// <summary>
		///Constant gdbeInternational with value 5
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeInternational = ((short)(5));
		
		/// <summary>
		///Constant gdbeWGS66 with value 6
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeWGS66 = ((short)(6));
		
		/// <summary>
		///Constant gdbeClark1880 with value 7
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClark1880 = ((short)(7));
		
		/// <summary>
		///Constant gdbeClark1880NIMA with value 7
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClark1880NIMA = ((short)(7));
		
		/// <summary>
		///Constant gdbeClarke1880NGA with value 7
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClarke1880NGA = ((short)(7));
		
		/// <summary>
		///Constant gdbeClark1866 with value 8
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClark1866 = ((short)(8));
		
		/// <summary>
		///Constant gdbeClarke1866 with value 8
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClarke1866 = ((short)(8));
		
		/// <summary>
		///Constant gdbeHelmert1906 with value 9
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeHelmert1906 = ((short)(9));
		
		/// <summary>
		///Constant gdbeBessel1841 with value 10
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeBessel1841 = ((short)(10));
		
		/// <summary>
		///Constant gdbeDanish with value 11
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeDanish = ((short)(11));
		
		/// <summary>
		///Constant gdbeStruve with value 12
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeStruve = ((short)(12));
		
		/// <summary>
		///Constant gdbeHough with value 13
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeHough = ((short)(13));
		
		/// <summary>
		///Constant gdbeAiry1830 with value 14
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeAiry1830 = ((short)(14));
		
		/// <summary>
		///Constant gdbeEverest1830 with value 15
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverest1830 = ((short)(15));
		
		/// <summary>
		///Constant gdbeEverest1830Adj1937 with value 15
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverest1830Adj1937 = ((short)(15));
		
		/// <summary>
		///Constant gdbeModAiry with value 16
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeModAiry = ((short)(16));
		
		/// <summary>
		///Constant gdbeModEverest with value 17
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeModEverest = ((short)(17));
		
		/// <summary>
		///Constant gdbeEverestSingaporeAndWMalaysia1948 with value 17
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverestSingaporeAndWMalaysia1948 = ((short)(17));
		
		/// <summary>
		///Constant gdbeFischer1960Mercury with value 18
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeFischer1960Mercury = ((short)(18));
		
		/// <summary>
		///Constant gdbeModFischer1960SA with value 19
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeModFischer1960SA = ((short)(19));
		
		/// <summary>
		///Constant gdbeFischer1968 with value 20
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeFischer1968 = ((short)(20));
		
		/// <summary>
		///Constant gdbeUserDefined with value 21
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeUserDefined = ((short)(21));
		
		/// <summary>
		///Constant gdbeWGS84 with value 22
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeWGS84 = ((short)(22));
		
		/// <summary>
		///Constant gdbeIndoNational1974 with value 23
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeIndoNational1974 = ((short)(23));
		
		/// <summary>
		///Constant gdbeWGS60 with value 24
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeWGS60 = ((short)(24));
		
		/// <summary>
		///Constant gdbeUnitSphere with value 25
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeUnitSphere = ((short)(25));
		
		/// <summary>
		///Constant gdbeEverestBruneiAndEMalaysia with value 26
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverestBruneiAndEMalaysia = ((short)(26));
		
		/// <summary>
		///Constant gdbeEverestBruneiAndEMalaysia1967 with value 26
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverestBruneiAndEMalaysia1967 = ((short)(26));
		
		/// <summary>
		///Constant gdbeEverestIndia1956 with value 27
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverestIndia1956 = ((short)(27));
		
		/// <summary>
		///Constant gdbeEverest1830Def1956And1962 with value 27
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverest1830Def1956And1962 = ((short)(27));
		
		/// <summary>
		///Constant gdbeEverest1830Def1956 with value 27
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverest1830Def1956 = ((short)(27));
		
		/// <summary>
		///Constant gdbeEverestWMalaysia1969 with value 28
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverestWMalaysia1969 = ((short)(28));
		
		/// <summary>
		///Constant gdbeBessel1841Namibia with value 29
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeBessel1841Namibia = ((short)(29));
		
		/// <summary>
		///Constant gdbeEverestPakistan with value 30
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverestPakistan = ((short)(30));
		
		/// <summary>
		///Constant gdbeClarke1880IGN with value 31
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClarke1880IGN = ((short)(31));
		
		/// <summary>
		///Constant gdbeClarke1880Arc with value 32
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClarke1880Arc = ((short)(32));
		
		/// <summary>
		///Constant gdbeClarke1880Benoit with value 33
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClarke1880Benoit = ((short)(33));
		
		/// <summary>
		///Constant gdbeClarke1880SGA1922 with value 34
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClarke1880SGA1922 = ((short)(34));
		
		/// <summary>
		///Constant gdbeAvgTerrestrialSystem1977 with value 35
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeAvgTerrestrialSystem1977 = ((short)(35));
		
		/// <summary>
		///Constant gdbeModifiedBessel with value 36
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeModifiedBessel = ((short)(36));
		
		/// <summary>
		///Constant gdbeClarke1858EPSG with value 37
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClarke1858EPSG = ((short)(37));
		
		/// <summary>
		///Constant gdbeGEM10C with value 38
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeGEM10C = ((short)(38));
		
		/// <summary>
		///Constant gdbeGRS1967 with value 39
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeGRS1967 = ((short)(39));
		
		/// <summary>
		///Constant gdbeNWL10D with value 40
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeNWL10D = ((short)(40));
		
		/// <summary>
		///Constant gdbeNWL9D with value 41
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeNWL9D = ((short)(41));
		
		/// <summary>
		///Constant gdbeOSU86F with value 42
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeOSU86F = ((short)(42));
		
		/// <summary>
		///Constant gdbeOSU91A with value 43
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeOSU91A = ((short)(43));
		
		/// <summary>
		///Constant gdbePlessis1817 with value 44
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbePlessis1817 = ((short)(44));
		
		/// <summary>
		///Constant gdbeStruve1860 with value 45
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeStruve1860 = ((short)(45));
		
		/// <summary>
		///Constant gdbeWarOffice with value 46
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeWarOffice = ((short)(46));
		
		/// <summary>
		///Constant gdbeClarke1880EPSG with value 47
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeClarke1880EPSG = ((short)(47));
		
		/// <summary>
		///Constant gdbeEverest1830Def1975 with value 48
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverest1830Def1975 = ((short)(48));
		
		/// <summary>
		///Constant gdbeEverest1830IndianFeet1865 with value 49
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverest1830IndianFeet1865 = ((short)(49));
		
		/// <summary>
		///Constant gdbeSouthAmerican1969 with value 50
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeSouthAmerican1969 = ((short)(50));
		
		/// <summary>
		///Constant gdbeGRS1967Rounded with value 51
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeGRS1967Rounded = ((short)(51));
		
		/// <summary>
		///Constant gdbeEverest1830Def1962 with value 52
		/// </summary>
		[TypeLibVar((short)(64))]
		public const short gdbeEverest1830Def1962 = ((short)(52));
	}

	/// <summary>
	///GCSGeneralPerspectiveAngOrientationProjPlaneConstants constants.
	/// </summary>
	[TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
	public abstract class GCSGeneralPerspectiveAngOrientationProjPlaneConstants
	{
		[TypeLibVar((short)(64))]
		public const short gdbgpaoppByRotations = ((short)(0));
		[TypeLibVar((short)(64))]
		public const short gdbgpaoppByTiltSwingAzimuth = ((short)(1));
	}

	/// <summary>
	///GCSGeneralPerspectiveLocProjPlaneConstants constants.
	/// </summary>
	[TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
	public abstract class GCSGeneralPerspectiveLocProjPlaneConstants
	{
		[TypeLibVar((short)(64))]
		public const short gdbgplppByHeightAboveEllipAtNadir = ((short)(0));
		[TypeLibVar((short)(64))]
		public const short gdbgplppByFocalLength = ((short)(1));
	}

	/// <summary>
	///GCSGeneralPerspectiveRefCoordSysConstants constants.
	/// </summary>
	[TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
	public abstract class GCSGeneralPerspectiveRefCoordSysConstants
	{
		[TypeLibVar((short)(64))]
		public const short gdbgprcsByGeographic = ((short)(0));
		[TypeLibVar((short)(64))]
		public const short gdbgprcsByGeocentric = ((short)(1));
		[TypeLibVar((short)(64))]
		public const short gdbgprcsByLocalHorizon = ((short)(2));
	}
}
