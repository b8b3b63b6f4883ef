/*
 * Declares COM interop types: enums, point and matrix structs, and dual interfaces for color
 * tables, copy contexts, patterns and data blocks. Each underscore interface here is paired with a
 * same-Guid interface carrying a CoClass attribute, so C# code can create the object with new. The
 * structs travel by reference through _DataBlock, so their field layout is part of the contract
 * with the COM side.
 */
using System;
using System.Runtime.InteropServices;
namespace MicroStationDGN
{
    public enum MsdFillMode
    {
        msdFillModeUseActive = -1,
        msdFillModeNotFilled = 0,
        msdFillModeFilled = 1,
    }
    /// <summary>
    /// Declares no named values, so the Source properties of Pattern carry whatever integer the COM
    /// side returns, and default(MsdValueSource) is 0.
    /// </summary>
    public enum MsdValueSource
    {
    }
    public enum MsdDataEntryRegionJustification
    {
    }
    /// <summary>
    /// Sequential layout with Pack = 4 keeps the fields in declaration order. Two doubles give 16
    /// bytes with no padding, and Point3d gives 24 bytes, so reordering or adding fields changes
    /// what CopyPoint2d and CopyPoint3d exchange.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct Point2d
    {
        public double X;
        public double Y;
    }
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct Point3d
    {
        public double X;
        public double Y;
        public double Z;
    }
    /// <summary>
    /// Nine doubles stored row by row, 72 bytes in all, with RowX first.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct Matrix3d
    {
        public Point3d RowX;
        public Point3d RowY;
        public Point3d RowZ;
    }
    /// <summary>
    /// A plain managed interface with the member shape of IEnumerator but not inheriting it. It has
    /// no GetEnumerator, so callers read Current inside a while (MoveNext()) loop rather than using
    /// foreach.
    /// </summary>
    public interface ElementEnumerator
    {
        bool MoveNext();
        _Element Current { get; }
        void Reset();
    }
    /// <summary>
    /// An empty plain interface, used only as the type of the LineStyle members of Pattern and
    /// _CrossHatchPattern.
    /// </summary>
    public interface LineStyle
    {
    }
    /// <summary>
    /// A dual, vtable-bound interface, so member declaration order fixes the slot each call uses.
    /// Inserting, removing or reordering members sends calls to the wrong method.
    /// </summary>
    [Guid("46CBCC49-E889-4F68-8236-CE392DC32A16")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface _ColorTable
    {
        Array GetColors();
        void SetColors([In, Out] Array Colors);
        void SetColorsToDefaultColorTable();
        void SetColorsToAutoCADColorTable();
        int GetColorAtIndex([In] int ColorIndex);
        void SetColorAtIndex([In] int ColorIndex, [In] int RGBValue);
        int FindClosestColor([In] int RGBValue);
    }
    /// <summary>
    /// Reuses the _ColorTable Guid and adds no members, so it is the same COM interface. The
    /// CoClass attribute is what lets code write new ColorTable() to get a ColorTableClass.
    /// </summary>
    [Guid("46CBCC49-E889-4F68-8236-CE392DC32A16")]
    [CoClass(typeof(ColorTableClass))]
    [ComImport()]
    public interface ColorTable : _ColorTable
    {
    }
    [Guid("1B635BA1-153A-4946-9FEA-4F6EBF0FCB2A")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface _CopyContext
    {
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden)]
        void _GetCopyContextData([In, Out] ref int pVal, [In] int Size);
    }
    [Guid("1B635BA1-153A-4946-9FEA-4F6EBF0FCB2A")]
    [CoClass(typeof(CopyContextClass))]
    [ComImport()]
    public interface CopyContext : _CopyContext
    {
    }
    /// <summary>
    /// Has no CoClass counterpart, so it cannot be created with new, and instances come only from
    /// other COM calls.
    /// </summary>
    [Guid("157F0FFA-DA79-42DE-A4B5-89EF71B2C0DF")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface Pattern
    {
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void _GetPatternData([In, Out] ref int pVal, [In] int Size);
        double Angle1 { get; [param: In] set; }
        int Color { get; [param: In] set; }
        double Spacing1 { get; [param: In] set; }
        int LineWeight { get; [param: In] set; }
        LineStyle LineStyle { get; [param: In] set; }
        /// <summary>
        /// A separate vtable slot from the LineStyle setter above, so it must stay between
        /// LineStyle and ColorSource.
        /// </summary>
        void let_LineStyle([In] LineStyle pVal);
        MsdValueSource ColorSource { get; [param: In] set; }
        MsdValueSource LineWeightSource { get; [param: In] set; }
        MsdValueSource LineStyleSource { get; [param: In] set; }
    }
    /// <summary>
    /// Repeats two members of Pattern but does not inherit from it. Treating one as the other needs
    /// a cast, which queries the COM object at run time.
    /// </summary>
    [Guid("042FECE2-DB2D-425A-8EC0-59408835BDC2")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface _CrossHatchPattern
    {
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void _GetPatternData([In, Out] ref int pVal, [In] int Size);
        void let_LineStyle([In] LineStyle pVal);
    }
    [Guid("042FECE2-DB2D-425A-8EC0-59408835BDC2")]
    [CoClass(typeof(CrossHatchPatternClass))]
    [ComImport()]
    public interface CrossHatchPattern : _CrossHatchPattern
    {
    }
    /// <summary>
    /// Each Copy member pairs an In/Out by-reference value with a CopyToDataBlock flag. The same
    /// call can send the caller's value and also receive one back into that variable.
    /// </summary>
    [Guid("A0A3E7D3-DF73-4DCE-A469-EC71EBAD363E")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface _DataBlock
    {
        void CopyByte([In, Out] ref byte ByteReference, [In] bool CopyToDataBlock);
        void CopyInteger([In, Out] ref short IntegerReference, [In] bool CopyToDataBlock);
        void CopyLong([In, Out] ref int LongReference, [In] bool CopyToDataBlock);
        void CopySingle([In, Out] ref float LongReference, [In] bool CopyToDataBlock);
        void CopyDouble([In, Out] ref double DoubleReference, [In] bool CopyToDataBlock);
        /// <summary>
        /// Passed by reference, so the COM side reads and writes the struct's raw 16-byte layout.
        /// </summary>
        void CopyPoint2d([In, Out] ref Point2d Point2dReference, [In] bool CopyToDataBlock);
        void CopyPoint3d([In, Out] ref Point3d Point3dReference, [In] bool CopyToDataBlock);
        void CopyDLong([In, Out] ref DLong DLongReference, [In] bool CopyToDataBlock);
        void CopyString([In, Out, MarshalAs(UnmanagedType.BStr)] ref string StringReference, [In] bool CopyToDataBlock);
        /// <summary>
        /// The Array parameters are by reference, so the callee can hand back a different array
        /// object, not only change the elements.
        /// </summary>
        void CopyByteArray([In, Out] ref Array ByteArray, [In] bool CopyToDataBlock);
        void CopyIntegerArray([In, Out] ref Array IntegerArray, [In] bool CopyToDataBlock);
        void CopyLongArray([In, Out] ref Array LongArray, [In] bool CopyToDataBlock);
        void CopySingleArray([In, Out] ref Array SingleArray, [In] bool CopyToDataBlock);
        void CopyDoubleArray([In, Out] ref Array DoubleArray, [In] bool CopyToDataBlock);
        void CopyPoint2dArray([In, Out] ref Array Point3dArray, [In] bool CopyToDataBlock);
        void CopyPoint3dArray([In, Out] ref Array Point3dArray, [In] bool CopyToDataBlock);
        void CopyDLongArray([In, Out] ref Array DLongArray, [In] bool CopyToDataBlock);
    }
    [Guid("A0A3E7D3-DF73-4DCE-A469-EC71EBAD363E")]
    [CoClass(typeof(DataBlockClass))]
    [ComImport()]
    public interface DataBlock : _DataBlock
    {
    }
}
