/*
 * Declares the managed view of a set of COM types so .NET code can call into an element, pattern,
 * colour-table and data-block object model. The interfaces are dual dispatch interfaces. The
 * classes are coclass wrappers whose extern members the runtime forwards to the underlying COM
 * object. The two structs cross the boundary by value. No member here holds logic: DispId
 * attributes fix each member's dispatch id, and MarshalAs attributes fix how interface pointers,
 * BSTRs and SAFEARRAYs are converted. Every ref parameter is marshaled in and out, so the COM side
 * can write back into the caller's variable or array.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
namespace MicroStationDGN
{
    /// <summary>
    /// The Guid is what a cast from a runtime-callable wrapper to this interface asks for through
    /// QueryInterface. FDual lets callers bind either through the vtable or through IDispatch, and
    /// FNonExtensible states that the dispatch member set is fixed.
    /// </summary>
    [Guid("2E7429DF-58EC-4A8D-A8F5-B25B948A8B97")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface ClosedElement
    {
        /// <summary>
        /// Hidden from object browsers and restricted from late-bound callers. The int is passed by
        /// address together with Size, so the COM side receives a pointer to the caller's variable
        /// rather than a copy.
        /// </summary>
        [DispId(1610743808)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden)]
        void _GetElementData([In, Out] ref int pVal, [In] int Size);
        /// <summary>
        /// The getter and setter share one dispatch id, and [param: In] keeps the assigned value
        /// one-way into the object.
        /// </summary>
        [DispId(1610743809)]
        MsdFillMode FillMode
        {
            [DispId(1610743809)]
            get;
            [DispId(1610743809)]
            [param: In]
            set;
        }
        /// <summary>
        /// Area, Perimeter and Centroid take no arguments. Each value is computed on the COM side;
        /// Centroid returns a Point3d struct by value.
        /// </summary>
        [DispId(1610743811)]
        double Area();
        [DispId(1610743812)]
        double Perimeter();
        [DispId(1610743813)]
        Point3d Centroid();
        [DispId(1610743814)]
        int FillColor
        {
            [DispId(1610743814)]
            get;
            [DispId(1610743814)]
            [param: In]
            set;
        }
        /// <summary>
        /// This pair is an indexed property written as two SpecialName methods, since C# cannot
        /// declare a named indexed property, and both share dispatch id 1610743816. The setter
        /// takes the point by ref, so it is marshaled in and out.
        /// </summary>
        [DispId(1610743816)]
        [SpecialName]
        Point3d get_Vertex([In] int Index);
        [DispId(1610743816)]
        [SpecialName]
        void set_Vertex([In] int Index, [In, Out] ref Point3d pVal);
        /// <summary>
        /// The other element travels as a plain interface pointer rather than a VARIANT, and the
        /// shapes come back as an ElementEnumerator.
        /// </summary>
        [DispId(1610743818)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator GetDifferenceShapes(
          [In, MarshalAs(UnmanagedType.Interface)] _Element ClosedElement);
        [DispId(1610743819)]
        bool HasPattern();
        [DispId(1610743820)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator GetIntersectionShapes(
          [In, MarshalAs(UnmanagedType.Interface)] _Element ClosedElement);
        /// <summary>
        /// IsFilled is read-write, while IsHole below has only a getter.
        /// </summary>
        [DispId(1610743821)]
        bool IsFilled
        {
            [DispId(1610743821)]
            get;
            [DispId(1610743821)]
            [param: In]
            set;
        }
        [DispId(1610743823)]
        bool IsHole
        {
            [DispId(1610743823)]
            get;
        }
        [DispId(1610743824)]
        void RemovePattern();
        /// <summary>
        /// Same signature shape as GetDifferenceShapes and GetIntersectionShapes: one element in,
        /// one enumerator out.
        /// </summary>
        [DispId(1610743825)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator GetUnionShapes(
          [In, MarshalAs(UnmanagedType.Interface)] _Element ClosedElement);
        [DispId(1610743826)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Pattern GetPattern();
        /// <summary>
        /// Rotation is passed by ref, so the matrix is marshaled both ways and the caller's
        /// variable may be updated on return.
        /// </summary>
        [DispId(1610743827)]
        void SetPattern([In, MarshalAs(UnmanagedType.Interface)] Pattern Pattern, [In, Out] ref Matrix3d Rotation);
        /// <summary>
        /// Adds a pattern origin to SetPattern's arguments; both structs are passed by ref.
        /// </summary>
        [DispId(1610743828)]
        void SetPatternWithOrigin([In, MarshalAs(UnmanagedType.Interface)] Pattern Pattern, [In, Out] ref Point3d PatternOrigin, [In, Out] ref Matrix3d Rotation);
        [DispId(1610743832)]
        Point3d Normal
        {
            [DispId(1610743832)]
            get;
        }
        /// <summary>
        /// Elements is marshaled as a SAFEARRAY of VT_DISPATCH declared as holding _Element.
        /// Because it is ref, the caller's Array reference may be replaced on return. FillMode is
        /// optional: a C# caller that omits it gets msdFillModeUseActive, baked into the call site
        /// at compile time.
        /// </summary>
        [DispId(1610743833)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator GetUnionShapesFromRegion(
          [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_DISPATCH, SafeArrayUserDefinedSubType = typeof(_Element))] ref Array Elements,
          [In, MarshalAs(UnmanagedType.Interface)] _Element Template,
          [In] MsdFillMode FillMode = MsdFillMode.msdFillModeUseActive);
        /// <summary>
        /// Marshals exactly like GetUnionShapesFromRegion, including the ref SAFEARRAY and the
        /// optional FillMode.
        /// </summary>
        [DispId(1610743834)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator GetIntersectionShapesFromRegion(
          [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_DISPATCH, SafeArrayUserDefinedSubType = typeof(_Element))] ref Array Elements,
          [In, MarshalAs(UnmanagedType.Interface)] _Element Template,
          [In] MsdFillMode FillMode = MsdFillMode.msdFillModeUseActive);
        /// <summary>
        /// Same parameter and return marshaling as the two region methods above.
        /// </summary>
        [DispId(1610743835)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator GetDifferenceShapesFromRegion(
          [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_DISPATCH, SafeArrayUserDefinedSubType = typeof(_Element))] ref Array Elements,
          [In, MarshalAs(UnmanagedType.Interface)] _Element Template,
          [In] MsdFillMode FillMode = MsdFillMode.msdFillModeUseActive);
    }
    /// <summary>
    /// ClassInterfaceType.None means no extra class interface is synthesized, so callers reach the
    /// members through _ColorTable or ColorTable. Each extern InternalCall method is routed by the
    /// runtime to the COM object.
    /// </summary>
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("D882647C-6A81-4A2B-8A5D-807485BD6E86")]
    public class ColorTableClass : _ColorTable, ColorTable
    {
        /// <summary>
        /// The colours come back as an untyped Array; the element type is not declared here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743812)]
        public virtual extern Array GetColors();
        /// <summary>
        /// The array is passed by value with [In, Out], so element changes may be copied back, but
        /// the caller's reference itself cannot be swapped.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743813)]
        public virtual extern void SetColors([In, Out] Array Colors);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743814)]
        public virtual extern void SetColorsToDefaultColorTable();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743815)]
        public virtual extern void SetColorsToAutoCADColorTable();
        /// <summary>
        /// Colours are exchanged as single int values, one per index, as the getter's return type
        /// and the setter's RGBValue show.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743816)]
        public virtual extern int GetColorAtIndex([In] int ColorIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743817)]
        public virtual extern void SetColorAtIndex([In] int ColorIndex, [In] int RGBValue);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743818)]
        public virtual extern int FindClosestColor([In] int RGBValue);
    }
    /// <summary>
    /// Only GetSubElements and Drop are added to the hidden data accessor, and both return an
    /// ElementEnumerator.
    /// </summary>
    [Guid("FB8A0066-7D93-47C3-AB93-366CEC81B1B6")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface ComplexElement
    {
        [DispId(1610743808)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden)]
        void _GetElementData([In, Out] ref int pVal, [In] int Size);
        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator GetSubElements();
        [DispId(1610743810)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator Drop();
    }
    /// <summary>
    /// FCanCreate marks the coclass as creatable in the type library. Its only member is the hidden
    /// data accessor, with the same pointer-plus-Size shape as _GetElementData.
    /// </summary>
    [ComImport()]
    [Guid("8A74EAF6-3127-4BCD-800C-0899F7316B9D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class CopyContextClass : _CopyContext, CopyContext
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743808)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden)]
        public virtual extern void _GetCopyContextData([In, Out] ref int pVal, [In] int Size);
    }
    /// <summary>
    /// Members of Pattern are implemented explicitly, so Angle1, Color, Spacing1 and the rest are
    /// reachable only through a Pattern-typed reference. _GetPatternData and let_LineStyle also
    /// appear as public virtual members. Each explicit accessor carries its own InternalCall
    /// attribute because it is forwarded separately.
    /// </summary>
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("1A7F432D-9911-45A7-B590-A3A429A26E90")]
    public class CrossHatchPatternClass : _CrossHatchPattern, CrossHatchPattern, Pattern
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(1610743808)]
        public virtual extern void _GetPatternData([In, Out] ref int pVal, [In] int Size);
        /// <summary>
        /// A SpecialName "let" accessor for LineStyle, exposed beside the property's set accessor.
        /// Both take the LineStyle interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1610743817)]
        public virtual extern void let_LineStyle([In, MarshalAs(UnmanagedType.Interface)] LineStyle pVal);
        /// <summary>
        /// The explicit Pattern copy of _GetPatternData, so a Pattern reference reaches the same
        /// data call as the public method above.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        extern void Pattern._GetPatternData([In, Out] ref int pVal, [In] int Size);
        extern double Pattern.Angle1
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }
        extern int Pattern.Color
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }
        extern double Pattern.Spacing1
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }
        extern int Pattern.LineWeight
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }
        /// <summary>
        /// The interface pointer is marshaled on both the get return and the set parameter.
        /// </summary>
        extern LineStyle Pattern.LineStyle
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In, MarshalAs(UnmanagedType.Interface)]
            set;
        }
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        extern void Pattern.let_LineStyle([In, MarshalAs(UnmanagedType.Interface)] LineStyle pVal);
        /// <summary>
        /// ColorSource, LineWeightSource and LineStyleSource are hidden accessor pairs typed as
        /// MsdValueSource.
        /// </summary>
        extern MsdValueSource Pattern.ColorSource
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            [param: In]
            set;
        }
        extern MsdValueSource Pattern.LineWeightSource
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            [param: In]
            set;
        }
        extern MsdValueSource Pattern.LineStyleSource
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            [param: In]
            set;
        }
    }
    /// <summary>
    /// Each Copy method takes one ref value plus a CopyToDataBlock flag passed through to the COM
    /// object. Because the value is ref, the same variable can serve as source or destination,
    /// depending on the direction the COM side applies for that flag.
    /// </summary>
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("E44F2ABC-A2B0-11D5-A989-00508B4D8FED")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class DataBlockClass : _DataBlock, DataBlock
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743808)]
        public virtual extern void CopyByte([In, Out] ref byte ByteReference, [In] bool CopyToDataBlock);
        /// <summary>
        /// The sizes follow the parameter types: CopyInteger moves a 16-bit short and CopyLong a
        /// 32-bit int. For example, 70000 exceeds short's maximum of 32767, so it can only be held
        /// for CopyLong.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743809)]
        public virtual extern void CopyInteger([In, Out] ref short IntegerReference, [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743810)]
        public virtual extern void CopyLong([In, Out] ref int LongReference, [In] bool CopyToDataBlock);
        /// <summary>
        /// Moves a 4-byte float, marshaled by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        public virtual extern void CopySingle([In, Out] ref float LongReference, [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743812)]
        public virtual extern void CopyDouble([In, Out] ref double DoubleReference, [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743813)]
        public virtual extern void CopyPoint2d([In, Out] ref Point2d Point2dReference, [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743814)]
        public virtual extern void CopyPoint3d([In, Out] ref Point3d Point3dReference, [In] bool CopyToDataBlock);
        /// <summary>
        /// Moves the whole DLong struct, two 32-bit ints or 8 bytes, in one call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743815)]
        public virtual extern void CopyDLong([In, Out] ref DLong DLongReference, [In] bool CopyToDataBlock);
        /// <summary>
        /// The string is marshaled as a BSTR both ways, so a value written by the COM side replaces
        /// the caller's string reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743816)]
        public virtual extern void CopyString([In, Out, MarshalAs(UnmanagedType.BStr)] ref string StringReference, [In] bool CopyToDataBlock);
        /// <summary>
        /// The scalar-array variants take an untyped Array by ref with default marshaling, so the
        /// element type is whatever the caller's array holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743817)]
        public virtual extern void CopyByteArray([In, Out] ref Array ByteArray, [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743818)]
        public virtual extern void CopyIntegerArray([In, Out] ref Array IntegerArray, [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743819)]
        public virtual extern void CopyLongArray([In, Out] ref Array LongArray, [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743820)]
        public virtual extern void CopySingleArray([In, Out] ref Array SingleArray, [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743821)]
        public virtual extern void CopyDoubleArray([In, Out] ref Array DoubleArray, [In] bool CopyToDataBlock);
        /// <summary>
        /// Unlike the scalar arrays, the struct arrays declare a VT_RECORD SAFEARRAY with an
        /// explicit record type, so the marshaler knows each element's layout.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743822)]
        public virtual extern void CopyPoint2dArray(
          [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(Point2d))] ref Array Point3dArray,
          [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743823)]
        public virtual extern void CopyPoint3dArray(
          [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(Point3d))] ref Array Point3dArray,
          [In] bool CopyToDataBlock);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743824)]
        public virtual extern void CopyDLongArray(
          [In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType = VarEnum.VT_RECORD, SafeArrayUserDefinedSubType = typeof(DLong))] ref Array DLongArray,
          [In] bool CopyToDataBlock);
    }
    /// <summary>
    /// With sequential layout, Low sits at offset 0 and High at offset 4, giving 8 bytes. Pack = 4
    /// changes nothing here because both fields are already 4-byte aligned.
    /// </summary>
    [Guid("FF2B08D2-22B7-4A2B-BA27-5E15F6F3C6FA")]
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct DLong
    {
        public int Low;
        public int High;
    }
    /// <summary>
    /// Fields are laid out in order: StartPosition at offset 0, Length at 4, then Justification at
    /// 8.
    /// </summary>
    [Guid("16094EF6-30A2-4D90-8FB9-8D7E1F053EF8")]
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct DataEntryRegion
    {
        public int StartPosition;
        public int Length;
        public MsdDataEntryRegionJustification Justification;
    }
    /// <summary>
    /// Drop here has dispatch id 1610743809, while ComplexElement's Drop has 1610743810. The ids
    /// are per-interface, so a caller binding by id must use the interface it queried.
    /// </summary>
    [Guid("3EEBCA36-27F2-46EE-9280-6E99EC7AA603")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    public interface DroppableElement
    {
        [DispId(1610743808)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden)]
        void _GetElementData([In, Out] ref int pVal, [In] int Size);
        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ElementEnumerator Drop();
    }
}
