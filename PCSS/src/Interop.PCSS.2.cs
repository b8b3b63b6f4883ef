/*
 * Declares managed views of COM interfaces so .NET code can call a native coordinate-system
 * component for datum transformations, least-squares transformations, observation and constraint
 * collections, string lists and units of measure. Each interface is ComImport with a fixed Guid,
 * and every member is InternalCall, so the runtime forwards each call to the COM object rather
 * than running a managed body. DGMDatumTransformation2 exposes model, datum and direction settings
 * plus read-only sub-objects, and DGMDatumTransformation3 extends it. The validity check and point
 * transformation calls appear on both datum interfaces and on DGMLeastSquares. Collections follow
 * the COM pattern of a default Item member at DispId 0 and an enumerator at DispId -4.
 */
namespace PCSS
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;


    /// <summary>
    /// Derives from DGMDatumTransformation, so an object obtained as this interface can also be
    /// passed wherever the base type is expected, such as the destination of CopyTo.
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [Guid("CFF5EB8A-74BE-11D5-8BCD-0000E230AB17")]
    [ComImport()]
    public interface DGMDatumTransformation2 : PCSS.DGMDatumTransformation
    {

        /// <summary>
        /// The model is exposed twice, as a CSDatumTransformationModelConstants value here and as a
        /// string in ModelTypeStr; the getter and setter share one DispId, which is how COM pairs a
        /// property get with its put.
        /// </summary>
        [DispId(1610743808)]
        PCSS.CSDatumTransformationModelConstants ModelTypeVal
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743808)]
            get;
            // The In attribute marks the new value as input only, so nothing is copied back to the
            // caller after the set call.
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743808)]
            set;
        }


        [DispId(1610743810)]
        string ModelTypeStr
        {
            // BStr marshaling converts between a managed string and a COM BSTR; on get, the
            // runtime builds a managed string from the BSTR the component returns.
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743810)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743810)]
            set;
        }


        /// <summary>
        /// The forward input and output datums each come in a value form and a string form, in the
        /// same pattern as ModelTypeVal and ModelTypeStr.
        /// </summary>
        [DispId(1610743812)]
        PCSS.CSGeodeticDatumConstants ForwardInputSpaceGeodeticDatumVal
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743812)]
            get;
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743812)]
            set;
        }


        [DispId(1610743814)]
        string ForwardInputSpaceGeodeticDatumStr
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743814)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743814)]
            set;
        }


        [DispId(1610743816)]
        PCSS.CSGeodeticDatumConstants ForwardOutputSpaceGeodeticDatumVal
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743816)]
            get;
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743816)]
            set;
        }


        [DispId(1610743818)]
        string ForwardOutputSpaceGeodeticDatumStr
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743818)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743818)]
            set;
        }


        /// <summary>
        /// Direction is a CSDatumTransformationDirectionConstants value; unlike the model and datum
        /// settings, it has no string counterpart on this interface.
        /// </summary>
        [DispId(1610743820)]
        PCSS.CSDatumTransformationDirectionConstants Direction
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743820)]
            get;
            [param: In()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743820)]
            set;
        }


        [DispId(1610743822)]
        string Name
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743822)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743822)]
            set;
        }


        [DispId(1610743824)]
        string Description
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743824)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743824)]
            set;
        }


        /// <summary>
        /// Only a getter is declared, so this interface hands out the BursaWolf object as a COM
        /// interface pointer but gives no way to replace it; the four model objects below follow
        /// the same pattern.
        /// </summary>
        [DispId(1610743826)]
        PCSS.BursaWolf BursaWolf
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743826)]
            get;
        }


        [DispId(1610743827)]
        PCSS.ComplexPolynomial ComplexPolynomial
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743827)]
            get;
        }


        [DispId(1610743828)]
        PCSS.MultipleRegression MultipleRegression
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743828)]
            get;
        }


        [DispId(1610743829)]
        PCSS.SecondDegreePolynomial SecondDegreePolynomial
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743829)]
            get;
        }


        [DispId(1610743830)]
        PCSS.StandardMolodensky StandardMolodensky
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743830)]
            get;
        }


        /// <summary>
        /// Read-only lists in DGMStringCollection form, which callers can read by Count and Item or
        /// walk with foreach.
        /// </summary>
        [DispId(1610743831)]
        PCSS.DGMStringCollection DatumTransModelTypeStrings
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743831)]
            get;
        }


        [DispId(1610743832)]
        PCSS.DGMStringCollection GeodeticDatumStrings
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743832)]
            get;
        }

        /// <summary>
        /// The destination is typed as the base DGMDatumTransformation, so an object obtained as
        /// DGMDatumTransformation2 or 3 can be passed as well.
        /// </summary>
        [DispId(1610743833)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CopyTo([In()] [MarshalAs(UnmanagedType.Interface)] PCSS.DGMDatumTransformation DatumTransformationDest);

        /// <summary>
        /// The answer comes back through the out parameter IsValid rather than as a return value;
        /// the four point-type and space-id arguments are the same ones TransformPoints and
        /// TransformPoint take.
        /// </summary>
        [DispId(1610743834)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsTransformationValid([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, out bool IsValid);

        /// <summary>
        /// Points is marshaled both In and Out, so the component reads input coordinates from the
        /// caller's array and the results come back in that same array; Count is passed separately
        /// from the array's own length.
        /// </summary>
        [DispId(1610743835)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoints([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, [In()] int Count, [In()] [Out()] System.Array Points);

        /// <summary>
        /// X, Y and Z are ref and In/Out, so each holds an input coordinate on entry and whatever
        /// the component writes on return; one point needs no array.
        /// </summary>
        [DispId(1610743836)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoint([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, [In()] [Out()] ref double X, [In()] [Out()] ref double Y, [In()] [Out()] ref double Z);


        /// <summary>
        /// A free-form string setting with both a getter and a setter; its DispId lies apart from
        /// the range used by the other members of this interface.
        /// </summary>
        [DispId(1610809344)]
        string UserSuppliedConfigurationParameters
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610809344)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610809344)]
            set;
        }
    }

    /// <summary>
    /// Inherits everything from DGMDatumTransformation2 and redeclares its four methods with the
    /// new keyword, adding no further members.
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [Guid("35920EA7-11FB-43EC-8379-B6A312605DEA")]
    [ComImport()]
    public interface DGMDatumTransformation3 : PCSS.DGMDatumTransformation2
    {

        /// <summary>
        /// Each redeclared method keeps the DispId of the member it hides, so a call by dispatch id
        /// reaches the same operation through either interface.
        /// </summary>
        [DispId(1610743833)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void CopyTo([In()] [MarshalAs(UnmanagedType.Interface)] PCSS.DGMDatumTransformation DatumTransformationDest);

        [DispId(1610743834)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void IsTransformationValid([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, out bool IsValid);

        [DispId(1610743835)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void TransformPoints([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, [In()] int Count, [In()] [Out()] System.Array Points);

        [DispId(1610743836)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void TransformPoint([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, [In()] [Out()] ref double X, [In()] [Out()] ref double Y, [In()] [Out()] ref double Z);
    }

    /// <summary>
    /// Has no base interface; it offers the same validity check and point transformations as the
    /// datum interfaces, each at its own DispIds, plus CalculateTransformation.
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [Guid("E054829E-F325-11D0-BC0C-080036EA3003")]
    [ComImport()]
    public interface DGMLeastSquares
    {

        /// <summary>
        /// The destination is typed as LeastSquares rather than the DGMDatumTransformation taken by
        /// the datum interfaces' CopyTo.
        /// </summary>
        [DispId(1610743852)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CopyTo([In()] [MarshalAs(UnmanagedType.Interface)] PCSS.LeastSquares LeastSquaresDest);

        [DispId(1610743853)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsTransformationValid([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, out bool IsValid);

        [DispId(1610743854)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoints([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, [In()] int Count, [In()] [Out()] System.Array Points);

        [DispId(1610743855)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TransformPoint([In()] PCSS.CSPointConstants InputPointType, [In()] int InputSpaceID, [In()] PCSS.CSPointConstants OutputPointType, [In()] int OutputSpaceID, [In()] [Out()] ref double X, [In()] [Out()] ref double Y, [In()] [Out()] ref double Z);

        /// <summary>
        /// Takes no arguments and returns nothing, so it can only work on state already held by the
        /// COM object; because PreserveSig is not set, a failing HRESULT reaches the caller as an
        /// exception.
        /// </summary>
        [DispId(1610743856)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CalculateTransformation();
    }

    /// <summary>
    /// supports exposure of observations collected by 3-D datum transformation adjustments
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [DefaultMember("Item")]
    [Guid("CCA27FFD-08FC-11D1-BC0F-080036EA3003")]
    [ComImport()]
    public interface DGMObservations : System.Collections.IEnumerable
    {

        /// <summary>
        /// Returns the newly created Observation as an interface pointer, so the caller fills in
        /// the new entry through the returned object.
        /// </summary>
        [DispId(1610743811)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        PCSS.Observation Add();

        /// <summary>
        /// The index is marshaled as a VARIANT, so the caller passes a boxed value of whatever type
        /// the component accepts; DGMSingleParameterConstraints takes a plain int instead.
        /// </summary>
        [DispId(1610743812)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete([In()] [MarshalAs(UnmanagedType.Struct)] object index);

        [DispId(1610743813)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DeleteAll();

        /// <summary>
        /// DispId 0 together with DefaultMember("Item") makes Item the default member, which
        /// late-bound callers can reach without naming it; it takes the same VARIANT index as
        /// Delete.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        PCSS.Observation Item([In()] [MarshalAs(UnmanagedType.Struct)] object index);

        /// <summary>
        /// DispId -4 is the standard COM new-enum id; the custom marshaler wraps the component's
        /// IEnumVARIANT as an IEnumerator so foreach works over the collection.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// manages SingleParameterConstraint collection
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [DefaultMember("Item")]
    [Guid("0FDDA0F8-F967-11D0-BC0C-080036EA3003")]
    [ComImport()]
    public interface DGMSingleParameterConstraints : System.Collections.IEnumerable
    {

        /// <summary>
        /// Creates and returns a new SingleParameterConstraint for the caller to configure through
        /// the returned object.
        /// </summary>
        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        PCSS.SingleParameterConstraint Add();

        /// <summary>
        /// Unlike DGMObservations, the index here is a plain int, so only numeric positions can be
        /// passed.
        /// </summary>
        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete([In()] int index);

        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DeleteAll();

        /// <summary>
        /// Default member at DispId 0, using the same int index as Delete.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        PCSS.SingleParameterConstraint Item([In()] int index);

        [TypeLibFunc(((short)(64)))]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// manages StringCollection object which contains strings
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible)]
    [DefaultMember("Item")]
    [Guid("6D3D6F80-F7B9-11D0-A26D-08003601D502")]
    [ComImport()]
    public interface DGMStringCollection : System.Collections.IEnumerable
    {

        /// <summary>
        /// Read-only; together with Item it allows an indexed loop as an alternative to
        /// enumeration.
        /// </summary>
        [DispId(1610743808)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743808)]
            get;
        }


        /// <summary>
        /// Default member returning the string at an int index; which value the first entry's index
        /// has is decided by the component, not by this declaration.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        string Item([In()] int index);

        [TypeLibFunc(((short)(64)))]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Unlike the other interfaces, this one is declared InterfaceIsIDispatch, so the runtime makes
    /// every call through IDispatch by DispId, here the small values 100 to 107, rather than
    /// through a vtable.
    /// </summary>
    [TypeLibType(((short)(4240)))]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("D009AF71-DCC2-11CE-AF56-08003601E529")]
    [ComImport()]
    public interface DGMUnitsOfMeasure
    {

        /// <summary>
        /// AddUserDefinedUnit, DeleteUserDefinedUnit and LoadUserDefinedUnits all take the same
        /// AppName and AppVersionStr pair; this one also takes the unit's name, NumCompBaseUnits
        /// and UnitOffset as input.
        /// </summary>
        [DispId(100)]
        [MethodImpl(((MethodImplOptions)(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)))]
        int AddUserDefinedUnit([In()] PCSS.UnitTypeConstants UnitType, [In()] [MarshalAs(UnmanagedType.BStr)] string UnitName, [In()] double NumCompBaseUnits, [In()] double UnitOffset, [In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [In()] [MarshalAs(UnmanagedType.BStr)] string AppVersionStr);

        /// <summary>
        /// Converts ValueIn from UnitIDFrom to UnitIDTo within one UnitType and returns the
        /// converted value; int ids of this kind can be looked up by name with GetUnitID first.
        /// </summary>
        [DispId(101)]
        [MethodImpl(((MethodImplOptions)(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)))]
        double ConvertUnitToUnit([In()] PCSS.UnitTypeConstants UnitType, [In()] double ValueIn, [In()] int UnitIDFrom, [In()] int UnitIDTo);

        [DispId(102)]
        [MethodImpl(((MethodImplOptions)(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)))]
        void DeleteUserDefinedUnit([In()] PCSS.UnitTypeConstants UnitType, [In()] int UnitID, [In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [In()] [MarshalAs(UnmanagedType.BStr)] string AppVersionStr);

        [DispId(103)]
        [MethodImpl(((MethodImplOptions)(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)))]
        int GetCompBaseUnit([In()] PCSS.UnitTypeConstants UnitType);

        /// <summary>
        /// Filter is Optional and marshaled as a VARIANT; a C# caller may omit it, and the compiler
        /// then passes Type.Missing.
        /// </summary>
        [DispId(104)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(((MethodImplOptions)(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)))]
        PCSS.UnitIDs GetUnitIDs([In()] PCSS.UnitTypeConstants UnitType, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Filter);


        /// <summary>
        /// CaseFlag is an optional VARIANT in the same way as Filter; GetUnitName performs the
        /// reverse lookup from id to name.
        /// </summary>
        [DispId(105)]
        [MethodImpl(((MethodImplOptions)(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)))]
        int GetUnitID([In()] PCSS.UnitTypeConstants UnitType, [In()] [MarshalAs(UnmanagedType.BStr)] string UnitName, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object CaseFlag);

        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(106)]
        [MethodImpl(((MethodImplOptions)(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)))]
        string GetUnitName([In()] int UnitID);

        /// <summary>
        /// Takes the same AppName and AppVersionStr pair as AddUserDefinedUnit and
        /// DeleteUserDefinedUnit and returns nothing.
        /// </summary>
        [DispId(107)]
        [MethodImpl(((MethodImplOptions)(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)))]
        void LoadUserDefinedUnits([In()] [MarshalAs(UnmanagedType.BStr)] string AppName, [In()] [MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
    }
}
