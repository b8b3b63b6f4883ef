#pragma warning disable CS1591

namespace PView
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// DispInterface _DGMRenderStyleService wrapper class implementation
    /// </summary>
    [TypeLibType(18)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [Guid("F8DA99D1-0769-11D0-A5CA-080036534602")]
    public class RenderStyleServiceClass : _DGMRenderStyleService, RenderStyleService
    {
        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.BeginDraw
        /// </summary>
        [DispId(1610743824)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void BeginDraw();

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.Draw
        /// </summary>
        [DispId(1610743825)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Draw([In][MarshalAs(UnmanagedType.IDispatch)] object pGeometry, [In][MarshalAs(UnmanagedType.IDispatch)] object pStyle);

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.DrawSamplePoint
        /// </summary>
        [DispId(1610743826)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawSamplePoint([In][MarshalAs(UnmanagedType.IDispatch)] object pStyle);

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.DrawSampleLine
        /// </summary>
        [DispId(1610743827)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawSampleLine([In][MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In][Optional][MarshalAs(UnmanagedType.Struct)] object enumLinearShape);

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.DrawSampleArea
        /// </summary>
        [DispId(1610743828)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawSampleArea([In][MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In][Optional][MarshalAs(UnmanagedType.Struct)] object enumAreaShape);

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.DrawSampleAnySpatial
        /// </summary>
        [DispId(1610743829)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawSampleAnySpatial([In][MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In][Optional][MarshalAs(UnmanagedType.Struct)] object enumAreaShape, [In][Optional][MarshalAs(UnmanagedType.Struct)] object enumLinearShape);

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.DrawSampleText
        /// </summary>
        [DispId(1610743830)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawSampleText([In][MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In][Optional][MarshalAs(UnmanagedType.Struct)] object bstrText);

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.EndDraw
        /// </summary>
        [DispId(1610743831)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EndDraw();

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.GetRenderOffset
        /// </summary>
        [DispId(21)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetRenderOffset([In][MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In][Optional][MarshalAs(UnmanagedType.Struct)] object bstrText);

        /// <summary>
        /// Wrapper for method PView._DGMRenderStyleService.AdjustScaleAndSize
        /// </summary>
        [DispId(22)]
        [TypeLibFunc((short)64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AdjustScaleAndSize([In][MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In] PointModeConstants enumPointMode, [In][Optional][MarshalAs(UnmanagedType.Struct)] object bstrText);
    }

    /// <summary>
    /// DispInterface _DGMSimpleDashedStyle wrapper class implementation
    /// </summary>
    [TypeLibType(18)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [Guid("A3745384-E404-11CF-99AF-08003601E42C")]
    public class SimpleDashedStyleClass : _DGMSimpleDashedStyle, SimpleDashedStyle
    {
        /// <summary>
        /// Wrapper for method PView._DGMSimpleDashedStyle.Copy
        /// </summary>
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Copy([In][Out][MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }

    /// <summary>
    /// DispInterface _DGMSimpleSolidFill wrapper class implementation
    /// </summary>
    [TypeLibType(18)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [Guid("F016B916-DE4D-11CF-99AE-08003601E42C")]
    public class SimpleSolidFillClass : _DGMSimpleSolidFill, SimpleSolidFill
    {
        /// <summary>
        /// Wrapper for method PView._DGMSimpleSolidFill.Copy
        /// </summary>
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Copy([In][Out][MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }

    /// <summary>
    /// DispInterface _DGMSimpleSolidLine wrapper class implementation
    /// </summary>
    [TypeLibType(18)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [Guid("F016B915-DE4D-11CF-99AE-08003601E42C")]
    public class SimpleSolidLineClass : _DGMSimpleSolidLine, SimpleSolidLine
    {
        /// <summary>
        /// Wrapper for method PView._DGMSimpleSolidLine.Copy
        /// </summary>
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Copy([In][Out][MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }

    /// <summary>
    /// Interface ISimplify wrapper class implementation
    /// </summary>
    [TypeLibType(18)]
    [ComImport]
    [ComConversionLoss]
    [Guid("3A7CE294-52D5-4F85-B788-01238CBA7C5D")]
    [ClassInterface(ClassInterfaceType.None)]
    public class SimplifyClass : ISimplify, Simplify
    {
        /// <summary>
        /// Wrapper for method PView.ISimplify.AddGeometry
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void AddGeometry(ref byte DataPointer, int DataByteSize, ref int featureID);

        /// <summary>
        /// Wrapper for method PView.ISimplify.GetGeometry
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void GetGeometry(int featureID, System.IntPtr DataPointer, ref int DataByteSize);
    }

    /// <summary>
    /// Enumeration PView.SortOrderConstants
    /// </summary>
    public enum SortOrderConstants
    {
        /// <summary>
        /// PView.SortOrderConstants.gmtcsSortAscending
        /// </summary>
        gmtcsSortAscending = 1,

        /// <summary>
        /// PView.SortOrderConstants.gmtcsSortDescending
        /// </summary>
        gmtcsSortDescending = 2,
    }

    /// <summary>
    /// Enumeration PView.StatisticsModeConstants
    /// </summary>
    public enum StatisticsModeConstants
    {
        /// <summary>
        /// PView.StatisticsModeConstants.gmlesmCount
        /// </summary>
        gmlesmCount = 0,

        /// <summary>
        /// PView.StatisticsModeConstants.gmlesmCountPercent
        /// </summary>
        gmlesmCountPercent = 1,
    }

    /// <summary>
    /// Enumeration PView.StyleAlignmentConstants
    /// </summary>
    [Guid("09713490-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleAlignmentConstants
    {
        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentOrigin
        /// </summary>
        gmgroAlignmentOrigin = 0,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentTopLeft
        /// </summary>
        gmgroAlignmentTopLeft = 1,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentTopCenter
        /// </summary>
        gmgroAlignmentTopCenter = 2,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentTopRight
        /// </summary>
        gmgroAlignmentTopRight = 3,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentCenterLeft
        /// </summary>
        gmgroAlignmentCenterLeft = 4,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentCenterCenter
        /// </summary>
        gmgroAlignmentCenterCenter = 5,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentCenterRight
        /// </summary>
        gmgroAlignmentCenterRight = 6,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentBottomLeft
        /// </summary>
        gmgroAlignmentBottomLeft = 7,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentBottomCenter
        /// </summary>
        gmgroAlignmentBottomCenter = 8,

        /// <summary>
        /// PView.StyleAlignmentConstants.gmgroAlignmentBottomRight
        /// </summary>
        gmgroAlignmentBottomRight = 9,
    }

    /// <summary>
    /// Enumeration PView.StyleAnyStyleBitmaskConstants
    /// </summary>
    public abstract class StyleAnyStyleBitmaskConstants
    {
        public const int gmsAnyNone = 0;

        public const int gmsAnyPoint = 1;

        public const int gmsAnyLinear = 16;

        public const int gmsAnyAreal = 256;

        public const int gmsAnyText = 4096;
    }

    /// <summary>
    /// Enumeration PView.StyleCollectionRenderByConstants
    /// </summary>
    [Guid("09713486-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleCollectionRenderByConstants
    {
        /// <summary>
        /// PView.StyleCollectionRenderByConstants.gmgroCollectionRenderByRecord
        /// </summary>
        gmgroCollectionRenderByRecord = 1,

        /// <summary>
        /// PView.StyleCollectionRenderByConstants.gmgroCollectionRenderByStyle
        /// </summary>
        gmgroCollectionRenderByStyle = 2,

        /// <summary>
        /// PView.StyleCollectionRenderByConstants.gmgroCollectionRenderByIndex
        /// </summary>
        gmgroCollectionRenderByIndex = 3,
    }

    /// <summary>
    /// Enumeration PView.StyleConstants
    /// </summary>
    public enum StyleConstants
    {
        /// <summary>
        /// PView.StyleConstants.gmsLinearSolid
        /// </summary>
        gmsLinearSolid = 0,

        /// <summary>
        /// PView.StyleConstants.gmsLinearDotted
        /// </summary>
        gmsLinearDotted = 1,

        /// <summary>
        /// PView.StyleConstants.gmsLinearMediumDashed
        /// </summary>
        gmsLinearMediumDashed = 2,

        /// <summary>
        /// PView.StyleConstants.gmsLinearLongDashed
        /// </summary>
        gmsLinearLongDashed = 3,

        /// <summary>
        /// PView.StyleConstants.gmsLinearDotDashed
        /// </summary>
        [TypeLibVar(64)]
        gmsLinearDotDashed = 4,

        /// <summary>
        /// PView.StyleConstants.gmsLinearShortDashed
        /// </summary>
        gmsLinearShortDashed = 5,

        /// <summary>
        /// PView.StyleConstants.gmsLinearDashDoubleDot
        /// </summary>
        [TypeLibVar(64)]
        gmsLinearDashDoubleDot = 6,

        /// <summary>
        /// PView.StyleConstants.gmsLinearLongDashShortDash
        /// </summary>
        gmsLinearLongDashShortDash = 7,

        /// <summary>
        /// PView.StyleConstants.gmsLinearLongDashSingleDot
        /// </summary>
        gmsLinearLongDashSingleDot = 8,

        /// <summary>
        /// PView.StyleConstants.gmsLinearLongDashDoubleDot
        /// </summary>
        gmsLinearLongDashDoubleDot = 9,

        /// <summary>
        /// PView.StyleConstants.gmsLinearLongDashTripleDot
        /// </summary>
        gmsLinearLongDashTripleDot = 10,

        /// <summary>
        /// PView.StyleConstants.gmsLinearMediumDashShortDash
        /// </summary>
        gmsLinearMediumDashShortDash = 11,

        /// <summary>
        /// PView.StyleConstants.gmsLinearLongDashMediumDash
        /// </summary>
        gmsLinearLongDashMediumDash = 12,

        /// <summary>
        /// PView.StyleConstants.gmsLinearLongDashDoubleMediumDash
        /// </summary>
        gmsLinearLongDashDoubleMediumDash = 13,

        /// <summary>
        /// PView.StyleConstants.gmsLinearMediumDashDot
        /// </summary>
        gmsLinearMediumDashDot = 4,

        /// <summary>
        /// PView.StyleConstants.gmsLinearMediumDashDoubleDot
        /// </summary>
        gmsLinearMediumDashDoubleDot = 6,

        /// <summary>
        /// PView.StyleConstants.gmsLinearCustom
        /// </summary>
        gmsLinearCustom = 32767,

        /// <summary>
        /// PView.StyleConstants.gmsLinearModeShowForeground
        /// </summary>
        gmsLinearModeShowForeground = 0,

        /// <summary>
        /// PView.StyleConstants.gmsLinearModeShowBackground
        /// </summary>
        gmsLinearModeShowBackground = 1,

        /// <summary>
        /// PView.StyleConstants.gmsLinearModeShowBoth
        /// </summary>
        gmsLinearModeShowBoth = 2,

        /// <summary>
        /// PView.StyleConstants.gmsClassNone
        /// </summary>
        gmsClassNone = 0,

        /// <summary>
        /// PView.StyleConstants.gmsClassPoint
        /// </summary>
        gmsClassPoint = 1,

        /// <summary>
        /// PView.StyleConstants.gmsClassLinear
        /// </summary>
        gmsClassLinear = 2,

        /// <summary>
        /// PView.StyleConstants.gmsClassAreal
        /// </summary>
        gmsClassAreal = 3,

        /// <summary>
        /// PView.StyleConstants.gmsClassText
        /// </summary>
        gmsClassText = 4,

        /// <summary>
        /// PView.StyleConstants.gmsClassAny
        /// </summary>
        gmsClassAny = 5,

        /// <summary>
        /// PView.StyleConstants.gmsClassMulti
        /// </summary>
        gmsClassMulti = 6,

        /// <summary>
        /// PView.StyleConstants.gmsFPSolid
        /// </summary>
        gmsFPSolid = 0,

        /// <summary>
        /// PView.StyleConstants.gmsFPVerticalHatch
        /// </summary>
        gmsFPVerticalHatch = 1,

        /// <summary>
        /// PView.StyleConstants.gmsFPHorizontalHatch
        /// </summary>
        gmsFPHorizontalHatch = 2,

        /// <summary>
        /// PView.StyleConstants.gmsFPFDiagonalHatch
        /// </summary>
        gmsFPFDiagonalHatch = 3,

        /// <summary>
        /// PView.StyleConstants.gmsFPBDiagonalHatch
        /// </summary>
        gmsFPBDiagonalHatch = 4,

        /// <summary>
        /// PView.StyleConstants.gmsFPCrossHatch
        /// </summary>
        gmsFPCrossHatch = 5,

        /// <summary>
        /// PView.StyleConstants.gmsFPDiagCrossHatch
        /// </summary>
        gmsFPDiagCrossHatch = 6,

        /// <summary>
        /// PView.StyleConstants.gmsFPHoneycomb
        /// </summary>
        gmsFPHoneycomb = 7,

        /// <summary>
        /// PView.StyleConstants.gmsFillModeStandard
        /// </summary>
        gmsFillModeStandard = 0,

        /// <summary>
        /// PView.StyleConstants.gmsFillModeEnhanced
        /// </summary>
        gmsFillModeEnhanced = 1,

        /// <summary>
        /// PView.StyleConstants.gmsHandleShapeSquare
        /// </summary>
        gmsHandleShapeSquare = 0,

        /// <summary>
        /// PView.StyleConstants.gmsHandleShapeCircle
        /// </summary>
        gmsHandleShapeCircle = 1,

        /// <summary>
        /// PView.StyleConstants.gmsHandleShapeTriangleUp
        /// </summary>
        gmsHandleShapeTriangleUp = 2,

        /// <summary>
        /// PView.StyleConstants.gmsHandleShapeTriangleDown
        /// </summary>
        gmsHandleShapeTriangleDown = 3,

        /// <summary>
        /// PView.StyleConstants.gmsHandleShapeCross
        /// </summary>
        gmsHandleShapeCross = 4,

        /// <summary>
        /// PView.StyleConstants.gmsHandleShapeX
        /// </summary>
        gmsHandleShapeX = 5,

        /// <summary>
        /// PView.StyleConstants.gmsHandleShapeSquareCross
        /// </summary>
        gmsHandleShapeSquareCross = 6,

        /// <summary>
        /// PView.StyleConstants.gmsHandleShapeSquareX
        /// </summary>
        gmsHandleShapeSquareX = 7,

        /// <summary>
        /// PView.StyleConstants.gmsHandleModeSolid
        /// </summary>
        gmsHandleModeSolid = 0,

        /// <summary>
        /// PView.StyleConstants.gmsHandleModeOutline
        /// </summary>
        gmsHandleModeOutline = 1,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentTopLeft
        /// </summary>
        gmsAlignmentTopLeft = 1,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentTopCenter
        /// </summary>
        gmsAlignmentTopCenter = 2,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentTopRight
        /// </summary>
        gmsAlignmentTopRight = 3,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentCenterLeft
        /// </summary>
        gmsAlignmentCenterLeft = 4,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentCenterCenter
        /// </summary>
        gmsAlignmentCenterCenter = 5,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentCenterRight
        /// </summary>
        gmsAlignmentCenterRight = 6,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentBottomLeft
        /// </summary>
        gmsAlignmentBottomLeft = 7,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentBottomCenter
        /// </summary>
        gmsAlignmentBottomCenter = 8,

        /// <summary>
        /// PView.StyleConstants.gmsAlignmentBottomRight
        /// </summary>
        gmsAlignmentBottomRight = 9,

        /// <summary>
        /// PView.StyleConstants.gmsStyleUnitsPaper
        /// </summary>
        gmsStyleUnitsPaper = 1,

        /// <summary>
        /// PView.StyleConstants.gmsStyleUnitsView
        /// </summary>
        gmsStyleUnitsView = 2,

        /// <summary>
        /// PView.StyleConstants.gmsStyleUnitsPaperAsNonscaling
        /// </summary>
        gmsStyleUnitsPaperAsNonscaling = 3,

        /// <summary>
        /// PView.StyleConstants.gmsRound
        /// </summary>
        gmsRound = 1,

        /// <summary>
        /// PView.StyleConstants.gmsFlat
        /// </summary>
        gmsFlat = 2,

        /// <summary>
        /// PView.StyleConstants.gmsRotationRuleAbsolute
        /// </summary>
        gmsRotationRuleAbsolute = 1,

        /// <summary>
        /// PView.StyleConstants.gmsRotationRuleRelative
        /// </summary>
        gmsRotationRuleRelative = 2,
    }

    /// <summary>
    /// DispInterface _DGMStyleCreationDialog wrapper class implementation
    /// </summary>
    [TypeLibType(18)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [Guid("A3745388-E404-11CF-99AF-08003601E42C")]
    public class StyleCreationDialogClass : _DGMStyleCreationDialog, StyleCreationDialog
    {
        /// <summary>
        /// Wrapper for method PView._DGMStyleCreationDialog.DoModal
        /// </summary>
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int DoModal();
    }

    /// <summary>
    /// Enumeration PView.StyleDashCapConstants
    /// </summary>
    [Guid("09713492-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleDashCapConstants
    {
        /// <summary>
        /// PView.StyleDashCapConstants.gmgroDashCapFlat
        /// </summary>
        gmgroDashCapFlat = 0,

        /// <summary>
        /// PView.StyleDashCapConstants.gmgroDashCapRound
        /// </summary>
        gmgroDashCapRound = 2,

        /// <summary>
        /// PView.StyleDashCapConstants.gmgroDashCapTriangle
        /// </summary>
        gmgroDashCapTriangle = 3,
    }

    /// <summary>
    /// DispInterface _StyleDefinition wrapper class implementation
    /// </summary>
    [TypeLibType(2)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("PView._StyleDefinitionEvents\0\0")]
    [ComImport]
    [Guid("09713454-9D72-11D5-9283-0000E22B9EF0")]
    public class StyleDefinitionClass : _StyleDefinition, StyleDefinition, _StyleDefinitionEvents_Event
    {
        public virtual extern StyleDefinitions StyleDefinitions { get; }
        public virtual extern StyleProperties StyleProperties { get; }
        /// <summary>
        /// Wrapper for method PView._StyleDefinition.CreateLink
        /// </summary>
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern StyleDefinition CreateLink();

        /// <summary>
        /// Wrapper for method PView._StyleDefinition.Copy
        /// </summary>
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern StyleDefinition Copy();
    }

    /// <summary>
    /// DispInterface _StyleDefinitions wrapper class implementation
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [Guid("09713453-9D72-11D5-9283-0000E22B9EF0")]
    public class StyleDefinitionsClass : _StyleDefinitions, StyleDefinitions, System.Collections.IEnumerable
    {
        public virtual extern StyleDefinition this[object index] { get; }
        /// <summary>
        /// Wrapper for method PView._StyleDefinitions.GetEnumerator
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();

        /// <summary>
        /// Wrapper for method PView._StyleDefinitions.Append
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Append([In][MarshalAs(UnmanagedType.Interface)] StyleDefinition pStyleDefinition, [In][Optional][MarshalAs(UnmanagedType.Struct)] object vBeforeIndex);

        /// <summary>
        /// Wrapper for method PView._StyleDefinitions.Remove
        /// </summary>
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern StyleDefinition Remove([In][MarshalAs(UnmanagedType.Struct)] object vIndex);
    }

    /// <summary>
    /// Enumeration PView.StyleFillModeConstants
    /// </summary>
    [Guid("09713497-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleFillModeConstants
    {
        /// <summary>
        /// PView.StyleFillModeConstants.gmgroFillModeClipped
        /// </summary>
        gmgroFillModeClipped = 0,

        /// <summary>
        /// PView.StyleFillModeConstants.gmgroFillModeOverlap
        /// </summary>
        gmgroFillModeOverlap = 1,

        /// <summary>
        /// PView.StyleFillModeConstants.gmgroFillModeInside
        /// </summary>
        gmgroFillModeInside = 2,
    }

    /// <summary>
    /// Enumeration PView.StyleFillTypeConstants
    /// </summary>
    [Guid("0971347A-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleFillTypeConstants
    {
        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeSolid
        /// </summary>
        gmgroFillTypeSolid = -1,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeHorizontal
        /// </summary>
        gmgroFillTypeHorizontal = 0,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeVertical
        /// </summary>
        gmgroFillTypeVertical = 1,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeForwardDiagonal
        /// </summary>
        gmgroFillTypeForwardDiagonal = 2,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeBackwardDiagonal
        /// </summary>
        gmgroFillTypeBackwardDiagonal = 3,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeCross
        /// </summary>
        gmgroFillTypeCross = 4,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDiagonalCross
        /// </summary>
        gmgroFillTypeDiagonalCross = 5,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType05Percent
        /// </summary>
        gmgroFillType05Percent = 6,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType10Percent
        /// </summary>
        gmgroFillType10Percent = 7,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType20Percent
        /// </summary>
        gmgroFillType20Percent = 8,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType25Percent
        /// </summary>
        gmgroFillType25Percent = 9,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType30Percent
        /// </summary>
        gmgroFillType30Percent = 10,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType40Percent
        /// </summary>
        gmgroFillType40Percent = 11,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType50Percent
        /// </summary>
        gmgroFillType50Percent = 12,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType60Percent
        /// </summary>
        gmgroFillType60Percent = 13,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType70Percent
        /// </summary>
        gmgroFillType70Percent = 14,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType75Percent
        /// </summary>
        gmgroFillType75Percent = 15,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType80Percent
        /// </summary>
        gmgroFillType80Percent = 16,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillType90Percent
        /// </summary>
        gmgroFillType90Percent = 17,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeLightDownwardDiagonal
        /// </summary>
        gmgroFillTypeLightDownwardDiagonal = 18,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeLightUpwardDiagonal
        /// </summary>
        gmgroFillTypeLightUpwardDiagonal = 19,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDarkDownwardDiagonal
        /// </summary>
        gmgroFillTypeDarkDownwardDiagonal = 20,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDarkUpwardDiagonal
        /// </summary>
        gmgroFillTypeDarkUpwardDiagonal = 21,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeWideDownwardDiagonal
        /// </summary>
        gmgroFillTypeWideDownwardDiagonal = 22,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeWideUpwardDiagonal
        /// </summary>
        gmgroFillTypeWideUpwardDiagonal = 23,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeLightVertical
        /// </summary>
        gmgroFillTypeLightVertical = 24,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeLightHorizontal
        /// </summary>
        gmgroFillTypeLightHorizontal = 25,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeNarrowVertical
        /// </summary>
        gmgroFillTypeNarrowVertical = 26,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeNarrowHorizontal
        /// </summary>
        gmgroFillTypeNarrowHorizontal = 27,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDarkVertical
        /// </summary>
        gmgroFillTypeDarkVertical = 28,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDarkHorizontal
        /// </summary>
        gmgroFillTypeDarkHorizontal = 29,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDashedDownwardDiagonal
        /// </summary>
        gmgroFillTypeDashedDownwardDiagonal = 30,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDashedUpwardDiagonal
        /// </summary>
        gmgroFillTypeDashedUpwardDiagonal = 31,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDashedHorizontal
        /// </summary>
        gmgroFillTypeDashedHorizontal = 32,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDashedVertical
        /// </summary>
        gmgroFillTypeDashedVertical = 33,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeSmallConfetti
        /// </summary>
        gmgroFillTypeSmallConfetti = 34,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeLargeConfetti
        /// </summary>
        gmgroFillTypeLargeConfetti = 35,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeZigZag
        /// </summary>
        gmgroFillTypeZigZag = 36,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeWave
        /// </summary>
        gmgroFillTypeWave = 37,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDiagonalBrick
        /// </summary>
        gmgroFillTypeDiagonalBrick = 38,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeHorizontalBrick
        /// </summary>
        gmgroFillTypeHorizontalBrick = 39,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeWeave
        /// </summary>
        gmgroFillTypeWeave = 40,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypePlaid
        /// </summary>
        gmgroFillTypePlaid = 41,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDivot
        /// </summary>
        gmgroFillTypeDivot = 42,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDottedGrid
        /// </summary>
        gmgroFillTypeDottedGrid = 43,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeDottedDiamond
        /// </summary>
        gmgroFillTypeDottedDiamond = 44,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeShingle
        /// </summary>
        gmgroFillTypeShingle = 45,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeTrellis
        /// </summary>
        gmgroFillTypeTrellis = 46,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeSphere
        /// </summary>
        gmgroFillTypeSphere = 47,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeSmallGrid
        /// </summary>
        gmgroFillTypeSmallGrid = 48,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeSmallCheckerBoard
        /// </summary>
        gmgroFillTypeSmallCheckerBoard = 49,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeLargeCheckerBoard
        /// </summary>
        gmgroFillTypeLargeCheckerBoard = 50,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeOutlinedDiamond
        /// </summary>
        gmgroFillTypeOutlinedDiamond = 51,

        /// <summary>
        /// PView.StyleFillTypeConstants.gmgroFillTypeSolidDiamond
        /// </summary>
        gmgroFillTypeSolidDiamond = 52,
    }

    /// <summary>
    /// Interface IStyleFolders wrapper class implementation
    /// </summary>
    [TypeLibType(2)]
    [ComImport]
    [Guid("DD0426CE-B13E-43AB-A5E8-F2DC017EB94D")]
    [ClassInterface(ClassInterfaceType.None)]
    public class StyleFoldersClass : IStyleFolders, StyleFolders, System.Collections.IEnumerable
    {
        /// <summary>
        /// Wrapper for method PView.IStyleFolders.Append
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Append([In][MarshalAs(UnmanagedType.Interface)] StyleFolder pStyleFolder);

        /// <summary>
        /// Wrapper for method PView.IStyleFolders.Remove
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern StyleFolder Remove([In][MarshalAs(UnmanagedType.Struct)] object vIndex);

        /// <summary>
        /// Wrapper for method PView.IStyleFolders.GetEnumerator
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Enumeration PView.StyleFrameTypeConstants
    /// </summary>
    [Guid("09713482-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleFrameTypeConstants
    {
        /// <summary>
        /// PView.StyleFrameTypeConstants.gmgroFrameTypeNone
        /// </summary>
        gmgroFrameTypeNone = 0,

        /// <summary>
        /// PView.StyleFrameTypeConstants.gmgroFrameTypeRectangular
        /// </summary>
        gmgroFrameTypeRectangular = 1,

        /// <summary>
        /// PView.StyleFrameTypeConstants.gmgroFrameTypeRounded
        /// </summary>
        gmgroFrameTypeRounded = 2,
    }

    /// <summary>
    /// Enumeration PView.StyleLengthConstants
    /// </summary>
    public abstract class StyleLengthConstants
    {
        public const double gmsShortDashLength = 2.5;

        public const double gmsDashLength = 5;

        public const double gmsLongDashLength = 10;

        public const double gmsDotLength = (double)0.001f;
    }

    /// <summary>
    /// Enumeration PView.StyleLineCapConstants
    /// </summary>
    [Guid("09713493-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleLineCapConstants
    {
        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapFlat
        /// </summary>
        gmgroLineCapFlat = 0,

        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapSquare
        /// </summary>
        gmgroLineCapSquare = 1,

        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapRound
        /// </summary>
        gmgroLineCapRound = 2,

        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapTriangle
        /// </summary>
        gmgroLineCapTriangle = 3,

        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapNoAnchor
        /// </summary>
        gmgroLineCapNoAnchor = 16,

        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapSquareAnchor
        /// </summary>
        gmgroLineCapSquareAnchor = 17,

        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapRoundAnchor
        /// </summary>
        gmgroLineCapRoundAnchor = 18,

        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapDiamondAnchor
        /// </summary>
        gmgroLineCapDiamondAnchor = 19,

        /// <summary>
        /// PView.StyleLineCapConstants.gmgroLineCapArrowAnchor
        /// </summary>
        gmgroLineCapArrowAnchor = 20,
    }

    /// <summary>
    /// Enumeration PView.StyleLineJoinConstants
    /// </summary>
    [Guid("09713494-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleLineJoinConstants
    {
        /// <summary>
        /// PView.StyleLineJoinConstants.gmgroLineJoinMiter
        /// </summary>
        gmgroLineJoinMiter = 0,

        /// <summary>
        /// PView.StyleLineJoinConstants.gmgroLineJoinBevel
        /// </summary>
        gmgroLineJoinBevel = 1,

        /// <summary>
        /// PView.StyleLineJoinConstants.gmgroLineJoinRound
        /// </summary>
        gmgroLineJoinRound = 2,
    }

    /// <summary>
    /// Enumeration PView.StyleOriginConstants
    /// </summary>
    [Guid("097134A0-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleOriginConstants
    {
        /// <summary>
        /// PView.StyleOriginConstants.gmgroStyleOriginGlobal
        /// </summary>
        gmgroStyleOriginGlobal = 1,

        /// <summary>
        /// PView.StyleOriginConstants.gmgroStyleOriginLocal
        /// </summary>
        gmgroStyleOriginLocal = 2,
    }

    /// <summary>
    /// Enumeration PView.StylePositionConstants
    /// </summary>
    [Guid("09713488-9D72-11D5-9283-0000E22B9EF0")]
    public enum StylePositionConstants
    {
        /// <summary>
        /// PView.StylePositionConstants.gmgroPositionAtStart
        /// </summary>
        gmgroPositionAtStart = 1,

        /// <summary>
        /// PView.StylePositionConstants.gmgroPositionAtEnd
        /// </summary>
        gmgroPositionAtEnd = 2,

        /// <summary>
        /// PView.StylePositionConstants.gmgroPositionAtCenter
        /// </summary>
        gmgroPositionAtCenter = 4,

        /// <summary>
        /// PView.StylePositionConstants.gmgroPositionAtInteriorVertex
        /// </summary>
        gmgroPositionAtInteriorVertex = 8,

        /// <summary>
        /// PView.StylePositionConstants.gmgroPositionRepeatWithSpacing
        /// </summary>
        gmgroPositionRepeatWithSpacing = 16,
    }

    /// <summary>
    /// DispInterface _StyleProperties wrapper class implementation
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [Guid("09713452-9D72-11D5-9283-0000E22B9EF0")]
    public class StylePropertiesClass : _StyleProperties, StyleProperties, System.Collections.IEnumerable
    {
        public virtual extern StyleProperty this[object index] { get; }
        /// <summary>
        /// Wrapper for method PView._StyleProperties.GetEnumerator
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();

        /// <summary>
        /// Wrapper for method PView._StyleProperties.Add
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern StyleProperty Add([In][MarshalAs(UnmanagedType.BStr)] string bstrName);

        /// <summary>
        /// Wrapper for method PView._StyleProperties.Delete
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete([In][MarshalAs(UnmanagedType.Struct)] object vIndex);
    }
}
