/*
 * Binds each style, legend, color-scheme and view interface to a concrete class, using the same
 * COM attributes as PDBPipe. So new StyleDefinition() creates StyleDefinitionClass, and a cast of
 * a native object queries for the listed Guid. None of these interfaces declares members; each
 * takes them from its bases.
 */
namespace PView
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Each Guid must stay unique and match the interface the native component implements;
    /// otherwise a cast of a native object to this type throws InvalidCastException.
    /// </summary>
    [ComImport, Guid("F8DA99D1-0769-11D0-A5CA-080036534602"), CoClass(typeof(RenderStyleServiceClass))]
    public interface RenderStyleService : _DGMRenderStyleService { }

    [ComImport, Guid("A3745384-E404-11CF-99AF-08003601E42C"), CoClass(typeof(SimpleDashedStyleClass))]
    public interface SimpleDashedStyle : _DGMSimpleDashedStyle { }

    [ComImport, Guid("F016B916-DE4D-11CF-99AE-08003601E42C"), CoClass(typeof(SimpleSolidFillClass))]
    public interface SimpleSolidFill : _DGMSimpleSolidFill { }

    [ComImport, Guid("F016B915-DE4D-11CF-99AE-08003601E42C"), CoClass(typeof(SimpleSolidLineClass))]
    public interface SimpleSolidLine : _DGMSimpleSolidLine { }

    [ComImport, Guid("3A7CE294-52D5-4F85-B788-01238CBA7C5D"), CoClass(typeof(SimplifyClass))]
    public interface Simplify : ISimplify { }

    [ComImport, Guid("A3745388-E404-11CF-99AF-08003601E42C"), CoClass(typeof(StyleCreationDialogClass))]
    public interface StyleCreationDialog : _DGMStyleCreationDialog { }

    /// <summary>
    /// Like Legend and LegendEntries, StyleDefinition lists an event interface as a second base
    /// beside its member interface, so one reference exposes both.
    /// </summary>
    [ComImport, Guid("09713454-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(StyleDefinitionClass))]
    public interface StyleDefinition : _StyleDefinition, _StyleDefinitionEvents_Event { }

    [ComImport, Guid("09713453-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(StyleDefinitionsClass))]
    public interface StyleDefinitions : _StyleDefinitions { }

    [ComImport, Guid("DD0426CE-B13E-43AB-A5E8-F2DC017EB94D"), CoClass(typeof(StyleFoldersClass))]
    public interface StyleFolders : IStyleFolders { }

    [ComImport, Guid("09713452-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(StylePropertiesClass))]
    public interface StyleProperties : _StyleProperties { }

    /// <summary>
    /// ColorSchemes and ColorScheme bind different bases and coclasses, so new ColorSchemes()
    /// yields a ColorSchemesClass, not a single scheme.
    /// </summary>
    [ComImport, Guid("2924A571-365A-11D0-A5F7-080036534602"), CoClass(typeof(ColorSchemesClass))]
    public interface ColorSchemes : _DGMColorSchemes { }

    [ComImport, Guid("3AA0B340-C86F-11CF-AF3A-08003601DC84"), CoClass(typeof(DisplayedObjectsClass))]
    public interface DisplayedObjects : _DGMDisplayedObjects { }

    [ComImport, Guid("3FD99C48-1D62-11D0-99B7-08003601E42C"), CoClass(typeof(HandleStyleClass))]
    public interface HandleStyle : _DGMHandleStyle { }

    /// <summary>
    /// Legend and LegendEntry name LegendStandIn and LegendEntryStandIn as their coclasses, so new
    /// Legend() and new LegendEntry() create those types rather than ones ending in Class.
    /// </summary>
    [ComImport, Guid("C78A2622-9165-11CF-BED2-08003601E3E7"), CoClass(typeof(LegendStandIn))]
    public interface Legend : _DGMLegend, _ILegendEvents_Event { }

    [ComImport, Guid("0E5F5491-A537-11CF-BEEF-08003601E3E7"), CoClass(typeof(LegendEntriesClass))]
    public interface LegendEntries : _DGMLegendEntries, IGMLegendEntryEvents_Event { }

    [ComImport, Guid("4A0CA36B-16A4-456A-97D4-F5782E2C0281"), CoClass(typeof(LegendEntryStandIn))]
    public interface LegendEntry : _DGMLegendEntry { }

    [ComImport, Guid("097134DD-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(AnimationPropertiesClass))]
    public interface AnimationProperties : _AnimationProperties { }

    [ComImport, Guid("3FD99C42-1D62-11D0-99B7-08003601E42C"), CoClass(typeof(AnyStyleClass))]
    public interface AnyStyle : _DGMAnyStyle { }

    [ComImport, Guid("A374538D-E404-11CF-99AF-08003601E42C"), CoClass(typeof(AreaStyleClass))]
    public interface AreaStyle : _DGMAreaStyle { }

    [ComImport, Guid("A3745382-E404-11CF-99AF-08003601E42C"), CoClass(typeof(BitmapStyleClass))]
    public interface BitmapStyle : _DGMBitmapStyle { }

    [ComImport, Guid("8BEF86E1-366F-11D0-A5F7-080036534602"), CoClass(typeof(ColorSchemeClass))]
    public interface ColorScheme : _DGMColorScheme { }

    [ComImport, Guid("4B905431-3120-11D1-B320-08003604E802"), CoClass(typeof(SymbolNamesClass))]
    public interface SymbolNames : _DGMSymbolNames { }

    [ComImport, Guid("9A593012-30DC-11D0-99B8-08003601E42C"), CoClass(typeof(TextStyleClass))]
    public interface TextStyle : _DGMTextStyle { }

    [ComImport, Guid("A01A3CF1-4290-46BE-B0E8-59561FC19A2A"), CoClass(typeof(ThematicClassificationServiceClass))]
    public interface ThematicClassificationService : _DGMThematicClassificationService { }

    /// <summary>
    /// The base is qualified with PDBPipe because IGMCustomFunctionPackage belongs to that
    /// namespace. This makes ViewFunctions one more function package beside the seven in PDBPipe,
    /// told apart from them only by its Guid and coclass.
    /// </summary>
    [ComImport, Guid("09713474-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(ViewFunctionsClass))]
    public interface ViewFunctions : PDBPipe.IGMCustomFunctionPackage { }
}
