/*
 * Binds each pipe, service, collection and function-package interface to a concrete class through
 * COM attributes. This lets managed code write new GMRecordsets() and get a GMRecordsetsClass
 * instance, while a cast of a native object queries for the interface by its Guid. None of these
 * interfaces declares members of its own; each takes them from the bases it lists. Several
 * interfaces share one base, so only the Guid and CoClass tell them apart.
 */
namespace PDBPipe
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The second base declares no members, so GMProperties exposes only what IGMProperties does.
    /// ExtendedPropertySetWithEvents lists the same two bases but has its own Guid and coclass, so
    /// the two are distinct types for casts and for new.
    /// </summary>
    [ComImport, Guid("69060C30-C183-11D0-96E2-006097382A0D"), CoClass(typeof(GMPropertiesClass))]
    public interface GMProperties : IGMProperties, ExtendedPropertySetEvents_Event { }

    /// <summary>
    /// Each Guid is the interface identifier sent when a native object is cast to this type; it
    /// must stay unique and match what the native component implements, or the cast fails with
    /// InvalidCastException.
    /// </summary>
    [ComImport, Guid("0971342E-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(GMRecordsetsClass))]
    public interface GMRecordsets : _GMRecordsets, _GMRecordsetsEvents_Event { }

    /// <summary>
    /// GeometryFunctions is one of seven interfaces in this namespace that derive only from
    /// IGMCustomFunctionPackage. Code holding just that base cannot tell the packages apart, and a
    /// cast to GeometryFunctions fails on an object that does not implement this Guid.
    /// </summary>
    [ComImport, Guid("75AF7870-4EE9-11D5-A406-080036872004"), CoClass(typeof(GeometryFunctionsClass))]
    public interface GeometryFunctions : IGMCustomFunctionPackage { }

    [ComImport, Guid("097133B2-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(HashArrayClass))]
    public interface HashArray : DGMHashArray { }

    [ComImport, Guid("3DCB2382-3BF0-11D1-9211-006097383187"), CoClass(typeof(InMemoryRecordsetClass))]
    public interface InMemoryRecordset : IInMemoryRecordset { }

    [ComImport, Guid("09713388-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(IndexCachePipeClass))]
    public interface IndexCachePipe : DGMIndexCachePipe, _IndexCachePipeEvents_Event { }

    /// <summary>
    /// This Guid differs from FieldDefinition's only in its last character, and
    /// SchemaProjectionPipe shares the same prefix, so a one-character edit can make two
    /// identifiers collide.
    /// </summary>
    [ComImport, Guid("BA359917-A152-43B4-AE25-EE3BDC4BC078"), CoClass(typeof(FieldDefinitionsClass))]
    public interface FieldDefinitions : DGMFieldDefinitions { }

    [ComImport, Guid("614A001E-6F72-6C73-6176-4A61686F6461"), CoClass(typeof(FunctionParameterClass))]
    public interface FunctionParameter : _FunctionParameter { }

    [ComImport, Guid("614A001D-6F72-6C73-6176-4A61686F6461"), CoClass(typeof(FunctionParametersClass))]
    public interface FunctionParameters : _FunctionParameters { }

    [ComImport, Guid("395EE350-0120-11D5-A3B6-080036872004"), CoClass(typeof(FunctionalAttributeClass))]
    public interface FunctionalAttribute : DGMFunctionalAttribute { }

    [ComImport, Guid("395EE351-0120-11D5-A3B6-080036872004"), CoClass(typeof(FunctionalAttributesClass))]
    public interface FunctionalAttributes : DGMFunctionalAttributes { }

    [ComImport, Guid("DC96BB92-F098-11D4-A3A4-080036872004"), CoClass(typeof(FunctionalAttributesPipeClass))]
    public interface FunctionalAttributesPipe : DGMFunctionalAttributesPipe { }

    /// <summary>
    /// SpatialFilterWrapper, ValueListFilterWrapper and LocateFilterWrapper all derive only from
    /// IGMCustomPipeWrapper. The cast or the new expression, not the base, decides which wrapper a
    /// caller gets.
    /// </summary>
    [ComImport, Guid("01419221-5EFA-11D5-9899-006097382AF3"), CoClass(typeof(SpatialFilterWrapperClass))]
    public interface SpatialFilterWrapper : IGMCustomPipeWrapper { }

    [ComImport, Guid("75AF7876-4EE9-11D5-A406-080036872004"), CoClass(typeof(StatisticalFunctionsClass))]
    public interface StatisticalFunctions : IGMCustomFunctionPackage { }

    [ComImport, Guid("75AF7875-4EE9-11D5-A406-080036872004"), CoClass(typeof(TextFunctionsClass))]
    public interface TextFunctions : IGMCustomFunctionPackage { }

    [ComImport, Guid("0971344A-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(TraversalExtensionClass))]
    public interface TraversalExtension : _TraversalExtension { }

    [ComImport, Guid("097134B9-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(TraversalExtensionInitClass))]
    public interface TraversalExtensionInit : _TraversalExtensionInit { }

    [ComImport, Guid("82E7153B-89A7-49E7-8B9D-31E857413096"), CoClass(typeof(ValueListFilterPipeClass))]
    public interface ValueListFilterPipe : _DGMValueListFilter { }

    [ComImport, Guid("7E84B333-AC6C-4049-90E8-2D434A50967C"), CoClass(typeof(ValueListFilterServiceClass))]
    public interface ValueListFilterService : IValueListFilterService { }

    [ComImport, Guid("B3AE0CDA-1AA5-4DC4-AA95-B9881806516A"), CoClass(typeof(ValueListFilterWrapperClass))]
    public interface ValueListFilterWrapper : IGMCustomPipeWrapper { }

    /// <summary>
    /// The coclass named here is CustomDataPipeStandIn rather than a name ending in Class, so new
    /// CustomDataPipe() creates that type.
    /// </summary>
    [ComImport, Guid("09713385-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(CustomDataPipeStandIn))]
    public interface CustomDataPipe : DGMCustomDataPipe { }

    [ComImport, Guid("1D534CF0-10C3-11D4-8084-006008A495B4"), CoClass(typeof(CustomFieldsPipeClass))]
    public interface CustomFieldsPipe : IGMCustomFieldsPipe { }

    [ComImport, Guid("E8E18172-95FE-11D3-A2E1-006097383113"), CoClass(typeof(CustomFilterPipeClass))]
    public interface CustomFilterPipe : IGMCustomFilterPipe { }

    [ComImport, Guid("09713390-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(CustomFunctionsServiceClass))]
    public interface CustomFunctionsService : DGMCustomFunctionsService { }

    [ComImport, Guid("A116D9EA-C81C-48B5-98AD-FE185CA91E50"), CoClass(typeof(LocateFilterServiceClass))]
    public interface LocateFilterService : ILocateFilterService { }

    [ComImport, Guid("490735AB-9D79-4240-8DAB-3F069D830D9F"), CoClass(typeof(LocateFilterWrapperClass))]
    public interface LocateFilterWrapper : IGMCustomPipeWrapper { }

    [ComImport, Guid("75AF7871-4EE9-11D5-A406-080036872004"), CoClass(typeof(LogicalFunctionsClass))]
    public interface LogicalFunctions : IGMCustomFunctionPackage { }

    [ComImport, Guid("75AF7873-4EE9-11D5-A406-080036872004"), CoClass(typeof(MathFunctionsClass))]
    public interface MathFunctions : IGMCustomFunctionPackage { }

    [ComImport, Guid("75AF7872-4EE9-11D5-A406-080036872004"), CoClass(typeof(MiscFunctionsClass))]
    public interface MiscFunctions : IGMCustomFunctionPackage { }

    [ComImport, Guid("75AF7874-4EE9-11D5-A406-080036872004"), CoClass(typeof(DateTimeFunctionsClass))]
    public interface DateTimeFunctions : IGMCustomFunctionPackage { }

    [ComImport, Guid("3A15CDA1-440A-11D1-9811-0060972D9DB7"), CoClass(typeof(ExtendedPropertySetWithEventsClass))]
    public interface ExtendedPropertySetWithEvents : IGMProperties, ExtendedPropertySetEvents_Event { }

    [ComImport, Guid("BA359917-A152-43B4-AE25-EE3BDC4BC077"), CoClass(typeof(FieldDefinitionClass))]
    public interface FieldDefinition : DGMFieldDefinition { }

    [ComImport, Guid("9D9788E0-CDF0-11CF-B631-080036730002"), CoClass(typeof(QueriesClass))]
    public interface Queries : _DGMQueries { }

    [ComImport, Guid("7BD2C6F1-4324-11D0-AB67-08003601B92F"), CoClass(typeof(QueryFoldersClass))]
    public interface QueryFolders : _DGMQueryFolders { }

    [ComImport, Guid("E96487C0-38F8-11D1-9702-006097382A0D"), CoClass(typeof(SchemaProjectPipeClass))]
    public interface SchemaProjectPipe : DGMSchemaProjectPipe { }

    [ComImport, Guid("BA359917-A152-43B4-AE25-EE3BDC4BC074"), CoClass(typeof(SchemaProjectionPipeClass))]
    public interface SchemaProjectionPipe : DGMSchemaProjectionPipe { }

    [ComImport, Guid("781ADEE1-1D38-11D0-AB35-08003601B92F"), CoClass(typeof(SortKeysClass))]
    public interface SortKeys : _DGMSortCriteriaColl { }

    [ComImport, Guid("41D0AC05-9F81-11D4-97CA-006097382AF3"), CoClass(typeof(SpatialFilterServiceClass))]
    public interface SpatialFilterService : ISpatialFilterService { }
}
