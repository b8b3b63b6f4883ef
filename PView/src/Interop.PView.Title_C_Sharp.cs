/*
 * Declares the managed view of a COM styling library. It holds string and integer constants that
 * name style properties, purposes, renderers, symbols and option codes, plus COM interfaces and
 * coclasses that reach styles, style collections and symbol files. No type keeps managed state:
 * each method is an extern InternalCall, so the runtime forwards the call to the registered COM
 * object and marshals arguments as the attributes describe. Callers create objects by writing new
 * on a CoClass-marked interface and pass the constants below as arguments, so a changed value here
 * changes what is sent to the COM side.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PView
{
    /// <summary>
    /// Property names are exposed as string constants so callers pass an exact name instead of
    /// typing a literal. Because they are const, C# copies each value into every call site at
    /// compile time, so changing a value takes effect only after callers are rebuilt. The BStr
    /// attribute only records the COM string type in metadata.
    /// </summary>
    [Guid("09713477-9D72-11D5-9283-0000E22B9EF0")]
    public abstract class StylePropertyConstants
    {
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyAdjustSpacing = "AdjustSpacing";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyAlignment = "Alignment";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyAngle = "Angle";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyAnimated = "Animated";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyBinaryBackgroundColor = "BinaryBackgroundColor";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyBinaryForegroundColor = "BinaryForegroundColor";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyBrightness = "Brightness";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyCharacterString = "CharacterString";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyCollectionIndex = "CollectionIndex";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyCollectionRenderOrder = "CollectionRenderOrder";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyColor = "Color";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyCommonControlProgID = "CommonControlProgID";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyContrast = "Contrast";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyCustomSequence = "CustomSequence";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyDashCap = "DashCap";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyDashOffset = "DashOffset";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyDefinitionControlProgID = "DefinitionControlProgID";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyDisplayable = "Displayable";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyDisplayAsFootprint = "DisplayAsFootprint";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyEndCap = "EndCap";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyEndingInset = "EndingInset";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFillMode = "FillMode";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFillStyle = "FillStyle";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFillType = "FillType";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFontBold = "FontBold";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFontItalic = "FontItalic";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFontName = "FontName";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFontSize = "FontSize";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFontStrikeout = "FontStrikeout";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFontUnderline = "FontUnderline";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFrameSpacing = "FrameSpacing";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFrameStyle = "FrameStyle";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFrameType = "FrameType";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyGeometry = "Geometry";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyHaloColor = "HaloColor";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyHaloTranslucency = "HaloTranslucency";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyHaloWidth = "HaloWidth";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyInteriorBoundaryTint = "InteriorBoundaryTint";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyLineJoin = "LineJoin";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyLineSpacing = "LineSpacing";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyLineStyle = "LineStyle";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyLocatable = "Locatable";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyOffset = "Offset";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyOffsetX = "OffsetX";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyOffsetY = "OffsetY";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyOverrideColor = "OverrideColor";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyPointStyle = "PointStyle";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyPosition = "Position";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyPurpose = "Purpose";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyRendererName = "RendererName";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyRotation = "Rotation";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyRotationOption = "RotationOption";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertySequenceType = "SequenceType";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertySequenceUnitMode = "SequenceUnitMode";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyShiftX = "ShiftX";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyShiftY = "ShiftY";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertySize = "Size";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertySource = "Source";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertySpacing = "Spacing";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertySpacingX = "SpacingX";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertySpacingY = "SpacingY";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyStaggerDirection = "StaggerDirection";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyStaggerDistance = "StaggerDistance";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyStartCap = "StartCap";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyStartingInset = "StartingInset";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyStartTime = "StartTime";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyStyleOrigin = "StyleOrigin";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyStyleType = "StyleType";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertySymbolRendererName = "SymbolRendererName";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyTextJustification = "TextJustification";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyTranslucency = "Translucency";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyTransparentColor = "TransparentColor";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyUnitType = "UnitType";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyVertexAngle = "VertexAngle";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyWidth = "Width";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyWidthSequence = "WidthSequence";
        /// <summary>
        /// These four come after WidthSequence rather than in alphabetical order; consumers match
        /// on the string value, so field order within the class has no effect.
        /// </summary>
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyFootprintColor = "FootprintColor";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyInvertedDisplay = "InvertedDisplay";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyPrintQuality = "PrintQuality";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroPropertyTransparentPixelValues = "TransparentPixelValues";
    }
    /// <summary>
    /// Purpose values are bit flags. Each basic purpose uses one bit and several members are unions
    /// of them, so test membership with a bitwise AND rather than equality. The enum has no Flags
    /// attribute, so ToString on a combination with no member of its own prints the bare number,
    /// e.g. 3.
    /// </summary>
    [Guid("0971345C-9D72-11D5-9283-0000E22B9EF0")]
    public enum StylePurposeConstants
    {
        gmgroPurposePoint = 1,
        gmgroPurposeLine = 2,
        gmgroPurposeFill = 4,
        gmgroPurposeExteriorBoundary = 8,
        gmgroPurposeInteriorBoundary = 16,
        /// <summary>
        /// 24 = 8 | 16, the exterior and interior boundary bits together.
        /// </summary>
        gmgroPurposeBoundary = 24,
        /// <summary>
        /// 28 = 4 | 8 | 16, fill plus both boundaries; (28 &amp; 4) != 0 holds, so an area purpose
        /// includes fill.
        /// </summary>
        gmgroPurposeArea = 28,
        /// <summary>
        /// 31 = 1 | 2 | 4 | 8 | 16, every bit from point through interior boundary. Text (32) and
        /// coverage (64) lie outside it, so (32 &amp; 31) == 0.
        /// </summary>
        gmgroPurposeAnySpatial = 31,
        gmgroPurposeText = 32,
        gmgroPurposeCoverage = 64,
        /// <summary>
        /// 4096 is bit 12, well above the other bits, so it can be ORed with any of them without
        /// overlap.
        /// </summary>
        gmgroPurposeCollection = 4096,
    }
    /// <summary>
    /// Renderer names are matched by their exact text; like the property names, the values are
    /// inlined into callers at compile time.
    /// </summary>
    [Guid("09713478-9D72-11D5-9283-0000E22B9EF0")]
    public abstract class StyleRendererNameConstants
    {
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNameSymbol = "Symbol";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNamePicture = "Picture";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNameText = "Text";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNameSimpleLine = "SimpleLine";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNamePatternLine = "PatternLine";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNameSimpleFill = "SimpleFill";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNamePatternFill = "PatternFill";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNameHatchFill = "HatchFill";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroRendererNameImage = "Image";
    }
    /// <summary>
    /// The values follow a three-bit pattern that matches the names: bit 1 keeps map rotation, bit
    /// 2 keeps geometry orientation and bit 4 adds always keeping upright. For example, 6 = 4 | 2
    /// ignores map rotation but keeps geometry orientation and stays upright. The value 4 alone has
    /// no member, so casting 4 yields an unnamed value.
    /// </summary>
    [Guid("09713479-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleRotationOptionConstants
    {
        gmgroIgnoreGeometryOrientationAndMapRotation = 0,
        gmgroIgnoreGeometryOrientation = 1,
        gmgroIgnoreMapRotation = 2,
        gmgroApplyAllRotations = 3,
        gmgroIgnoreGeometryOrientationAndAlwaysKeepUpright = 5,
        gmgroIgnoreMapRotationAndAlwaysKeepUpright = 6,
        gmgroAlwaysKeepUpright = 7,
    }
    /// <summary>
    /// Values 0 to 13 form a contiguous run, while the custom member sits apart at 32767, the
    /// largest 16-bit signed value. Members with other prefixes are ordinary members and compare by
    /// value like the rest.
    /// </summary>
    [Guid("09713495-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleSequenceTypeConstants
    {
        cdoSingle = 0,
        gmgroSequenceTypeDotted = 1,
        sstTemporary = 2,
        gmgroSequenceTypeLongDashed = 3,
        gmgroSequenceTypeMediumDashDot = 4,
        gmgroSequenceTypeShortDashed = 5,
        gmgroSequenceTypeMediumDashDoubleDot = 6,
        gmgroSequenceTypeLongDashShortDash = 7,
        gmgroSequenceTypeLongDashSingleDot = 8,
        gmgroSequenceTypeLongDashDoubleDot = 9,
        gmgroSequenceTypeLongDashTripleDot = 10,
        gmgroSequenceTypeMediumDashShortDash = 11,
        gmgroSequenceTypeLongDashMediumDash = 12,
        gmgroSequenceTypeLongDashDoubleMediumDash = 13,
        gmgroSequenceTypeCustom = 32767,
    }
    /// <summary>
    /// No member has the value 0, so default(StyleSequenceUnitModeConstants) or an unset field
    /// holds an unnamed value; assign one of the two explicitly.
    /// </summary>
    [Guid("0971349B-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleSequenceUnitModeConstants
    {
        gmgroSequenceUnitModeFixedToUnitType = 1,
        gmgroSequenceUnitModeProportionalToWidth = 2,
    }
    /// <summary>
    /// ComImport with CoClass lets C# code write new StyleService(). The compiler turns that into
    /// creating the named coclass and casting it to this interface, which adds no members beyond
    /// IStyleService.
    /// </summary>
    [ComImport]
    [CoClass(typeof(StyleServiceStandIn))]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("586E5E29-9F69-4521-9139-6789F041438F")]
    public interface StyleService : IStyleService
    {
    }
    /// <summary>
    /// A ComImport class with the same Guid as the interface. ClassInterfaceType.None means no
    /// extra class interface is generated, so the object exposes only the interfaces it lists.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("586E5E29-9F69-4521-9139-6789F041438F")]
    public class StyleServiceClass : IStyleService, StyleService
    {
        /// <summary>
        /// Results come back through out parameters rather than return values. UnmanagedType.Struct
        /// marshals the list as a VARIANT, so the caller receives a plain object and must inspect
        /// or cast it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void GetStyleTypes([MarshalAs(UnmanagedType.Struct)] out object pvListOfStyleTypes);

        /// <summary>
        /// Takes a style type name as a BSTR and yields its StyleDefinition through the out
        /// interface parameter. The signature does not preserve the HRESULT, so a failing COM call
        /// surfaces in .NET as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void GetStyle([In] [MarshalAs(UnmanagedType.BStr)] string bstrStyleType, [MarshalAs(UnmanagedType.Interface)] out StyleDefinition ppStyleDefinition);

        /// <summary>
        /// FHidden only hides the method from type-library browsers; managed code can still call it
        /// normally.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void GetStyleDescription([In] [MarshalAs(UnmanagedType.BStr)] string bstrStyleType, [MarshalAs(UnmanagedType.BStr)] out string pbstrDescription);

        /// <summary>
        /// Yields two results, a help file name and a numeric help ID, chosen by both the style
        /// type and the control type strings.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(4)]
        public virtual extern void GetStyleHelpInformation([In] [MarshalAs(UnmanagedType.BStr)] string bstrStyleType, [In] [MarshalAs(UnmanagedType.BStr)] string bstrControlType, [MarshalAs(UnmanagedType.BStr)] out string pbstrHelpFileName, out int plHelpID);
    }
    /// <summary>
    /// X is 0, so a default-valued field of this type means the X direction.
    /// </summary>
    [Guid("0971348F-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleStaggerDirectionConstants
    {
        gmgroStaggerDirectionX = 0,
        gmgroStaggerDirectionY = 1,
    }
    /// <summary>
    /// Symbols are identified by numeric strings, not integers, so compare them as strings. Ordinal
    /// string order puts "10" before "2", so sort by int.Parse of the value when numeric order
    /// matters.
    /// </summary>
    [Guid("0971348E-9D72-11D5-9283-0000E22B9EF0")]
    public abstract class StyleSymbolConstants
    {
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolSquare = "1";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolCircle = "2";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolTriangleUp = "3";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolTriangleDown = "4";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolFilledSquare = "5";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolFilledCircle = "6";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolFilledTriangleUp = "7";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolFilledTriangleDown = "8";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolCross = "9";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolX = "10";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolSquareCross = "11";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolSquareX = "12";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolDiamond = "13";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolFilledDiamond = "14";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolStar = "15";
        [MarshalAs(UnmanagedType.BStr)]
        public const string gmgroSymbolFilledStar = "16";
    }
    /// <summary>
    /// Starts at 1; a default value of 0 matches no justification member.
    /// </summary>
    [Guid("09713491-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleTextJustificationConstants
    {
        gmgroTextJustificationLeft = 1,
        gmgroTextJustificationCenter = 2,
        gmgroTextJustificationRight = 3,
    }
    /// <summary>
    /// Standard is 0, so an unset field of this type reads as the standard transition.
    /// </summary>
    [Guid("097134E0-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleTransitionTypeConstants
    {
        gmgroTransitionTypeStandard = 0,
        gmgroTransitionTypeRampValue = 1,
        gmgroTransitionTypeRampColor = 2,
    }
    /// <summary>
    /// Unlike the other constant holders, this class has no Guid and carries a single int constant.
    /// </summary>
    public abstract class StyleTransparentConstant
    {
        /// <summary>
        /// Being negative, -2 cannot equal a packed 24-bit RGB value, which lies in the range 0 to
        /// 0xFFFFFF. The FHidden flag only hides it from type-library browsers.
        /// </summary>
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        public const int gmsRGBTransparent = -2;
    }
    /// <summary>
    /// Starts at 1 with no zero member, so default(StyleUnitTypeConstants) is an unnamed value.
    /// </summary>
    [Guid("0971347B-9D72-11D5-9283-0000E22B9EF0")]
    public enum StyleUnitTypeConstants
    {
        gmgroUnitTypeScalingPaper = 1,
        gmgroUnitTypeNonscalingDevice = 2,
        gmgroUnitTypeNonscalingPaper = 3,
    }
    /// <summary>
    /// Adding IEnumerable lets foreach run directly over a Styles object, and CoClass lets callers
    /// write new Styles() to create a StylesClass.
    /// </summary>
    [ComImport]
    [CoClass(typeof(StylesClass))]
    [Guid("5E2C1E3D-2AB6-42B5-AD34-8D5FE41429FA")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public interface Styles : IStyles, IEnumerable
    {
    }
    [ComImport]
    [Guid("5E2C1E3D-2AB6-42B5-AD34-8D5FE41429FA")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class StylesClass : IStyles, Styles, IEnumerable
    {
        /// <summary>
        /// The definition is passed as a COM interface pointer, so it must be an object that
        /// implements StyleDefinition on the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Append([In] [MarshalAs(UnmanagedType.Interface)] StyleDefinition pStyleDefinition);

        /// <summary>
        /// The index is marshalled as a VARIANT, so any object the caller passes is converted by
        /// its runtime type, such as an int or a string. The call hands back a StyleDefinition as
        /// its return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern StyleDefinition Remove([In] [MarshalAs(UnmanagedType.Struct)] object vIndex);

        /// <summary>
        /// DispId -4 is the standard COM new-enum identifier. The custom marshaler wraps the COM
        /// IEnumVARIANT in a .NET IEnumerator, and foreach uses that enumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
    /// <summary>
    /// CoClass lets callers write new SymbolFileProperties() to create SymbolFilePropertiesClass.
    /// </summary>
    [ComImport]
    [CoClass(typeof(SymbolFilePropertiesClass))]
    [Guid("0971349F-9D72-11D5-9283-0000E22B9EF0")]
    public interface SymbolFileProperties : DGMSymbolFileProperties
    {
    }
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("0971349F-9D72-11D5-9283-0000E22B9EF0")]
    public class SymbolFilePropertiesClass : DGMSymbolFileProperties, SymbolFileProperties
    {
        /// <summary>
        /// Unlike the style service, results here come back as return values, so one call yields
        /// the description BSTR for the named symbol.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetSymbolDescription([In] [MarshalAs(UnmanagedType.BStr)] string bstrSymbolName);

        /// <summary>
        /// The parameters arrive as a VARIANT mapped to object; its actual type is set by the COM
        /// side, so callers must check it before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetSymbolParameters([In] [MarshalAs(UnmanagedType.BStr)] string bstrSymbolName);
    }
    /// <summary>
    /// FCanCreate together with FHidden means the service can be created but is hidden from
    /// type-library browsers.
    /// </summary>
    [ComImport]
    [CoClass(typeof(SymbolFileServiceClass))]
    [Guid("F5709DD5-1420-11D1-B319-08003604E802")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public interface SymbolFileService : _DGMSymbolFileService
    {
    }
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [Guid("F5709DD5-1420-11D1-B319-08003604E802")]
    public class SymbolFileServiceClass : _DGMSymbolFileService, SymbolFileService
    {
        /// <summary>
        /// The symbol comes back as an IDispatch mapped to object, so callers either use it
        /// late-bound, through dynamic or reflection, or cast it to a known interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetSymbol([In] [MarshalAs(UnmanagedType.BStr)] string bstrName);
    }
    /// <summary>
    /// Like the other CoClass interfaces, new SymbolFontStyle() creates a SymbolFontStyleClass.
    /// </summary>
    [ComImport]
    [CoClass(typeof(SymbolFontStyleClass))]
    [Guid("8CBB17B1-4FB8-11D0-B2E7-08003604E802")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public interface SymbolFontStyle : _DGMSymbolFontStyle
    {
    }
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("8CBB17B1-4FB8-11D0-B2E7-08003604E802")]
    public class SymbolFontStyleClass : _DGMSymbolFontStyle, SymbolFontStyle
    {
        /// <summary>
        /// The parameter is [In][Out] by ref, so the COM side receives the caller's object and may
        /// replace it; after the call the variable can refer to a different object than was passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743809)]
        public virtual extern void Copy([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
    }
}
