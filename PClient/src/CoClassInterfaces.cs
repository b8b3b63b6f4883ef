/*
 * Binds each public PClient interface name to a GUID and, through ComImport with CoClass, to the
 * class C# constructs when code writes new on that interface. Each interface adds no members; its
 * surface comes from the interfaces it extends. Connections, Connection, GMProperties and
 * ClipboardService also extend an _Event interface, so their COM events appear as .NET events. The
 * GUIDs on GMCollection, GMCollectionReadOnly, GMGeomTransform, GMLogService and GMProperties
 * match the ones declared on their implementing classes.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("FB53B104-DE64-11CF-A1A2-08003601D502"), CoClass(typeof(ConnectionWizardClass))]
    public interface ConnectionWizard : IGMConnectWiz { }

    [ComImport, Guid("DCDADEB0-DCC9-11CF-A1A2-08003601D502"), CoClass(typeof(ConnectionsClass))]
    public interface Connections : DGMConnections, DGMConnectionsEvents_Event { }

    [ComImport, Guid("C3EF9191-DB1A-11CF-B334-08003601C5B4"), CoClass(typeof(DBAdvisorClass))]
    public interface DBAdvisor : IDBAdvisor { }

    [ComImport, Guid("C0E80690-C8C2-11D1-A256-0060973831CE"), CoClass(typeof(GeometryConstructionServiceClass))]
    public interface GeometryConstructionService : DGMGeometryConstructionService { }

    [ComImport, Guid("298F2F50-E1AD-11CF-ABFE-08003601B769"), CoClass(typeof(GeometryDigitizeServiceStandIn))]
    public interface GeometryDigitizeService : _DGMGeometryDigitizeService { }

    /// <summary>
    /// new GMCollection() constructs GMCollectionClass, whose Add, Remove and GetEnumerator run as
    /// native COM calls.
    /// </summary>
    [ComImport, Guid("0971342B-9D72-11D5-9283-0000E22B9EF0"), CoClass(typeof(GMCollectionClass))]
    public interface GMCollection : _GMCollection { }

    [ComImport, Guid("C341CBB6-BF86-4BE9-98F6-17A232749549"), CoClass(typeof(GMCollectionReadOnlyClass))]
    public interface GMCollectionReadOnly : _GMCollectionReadOnly { }

    [ComImport, Guid("72E88485-546A-11D1-BAAC-080036DB0B03"), CoClass(typeof(GMGeomTransformClass))]
    public interface GMGeomTransform : IGMTransformGeometry { }

    [ComImport, Guid("25A93305-2F27-4CC4-B633-0B94D264BB83"), CoClass(typeof(GMLogServiceClass))]
    public interface GMLogService : IGMLogService { }

    /// <summary>
    /// GMPropertiesClass lists ExtendedPropertySetEvents as its source interface, and that
    /// interface's Change notifications surface through ExtendedPropertySetEvents_Event.
    /// </summary>
    [ComImport, Guid("69060C30-C183-11D0-96E2-006097382A0D"), CoClass(typeof(GMPropertiesClass))]
    public interface GMProperties : IGMProperties, ExtendedPropertySetEvents_Event { }

    [ComImport, Guid("24BD4000-F12A-11CF-AC01-08003601B769"), CoClass(typeof(GeometryEditServiceStandIn))]
    public interface GeometryEditService : _DGMGeometryEditService { }

    [ComImport, Guid("7CB5DE80-C629-11CF-ABF4-08003601B769"), CoClass(typeof(GeometryStorageServiceStandIn))]
    public interface GeometryStorageService : DGMGeometryStorageService { }

    [ComImport, Guid("118B50E5-4489-11D0-A1C9-08003601D502"), CoClass(typeof(MeasurementDisplayClass))]
    public interface MeasurementDisplay : IGMMeasurementDisplay2 { }

    [ComImport, Guid("9140B681-D411-11CF-A1A0-08003601D502"), CoClass(typeof(MeasurementServiceStandIn))]
    public interface MeasurementService : DGMMeasurementService2 { }

    [ComImport, Guid("7EAFFB71-35E3-11D0-A1C4-08003601D502"), CoClass(typeof(SpatialFiltersClass))]
    public interface SpatialFilters : DGMSpatialFilters { }

    [ComImport, Guid("37DA93B1-8BFD-11CF-B970-08003601BCB7"), CoClass(typeof(StatisticsServiceClass))]
    public interface StatisticsService : _DGMStatisticsService { }

    [ComImport, Guid("3BACB624-206C-11D1-B880-00609738317A"), CoClass(typeof(SnapServiceStandIn))]
    public interface SnapService : DGMSnapService { }

    [ComImport, Guid("42F40EB0-F531-11CF-A1AB-08003601D502"), CoClass(typeof(ServerTransServiceClass))]
    public interface ServerTransService : DGMServerTransService { }

    [ComImport, Guid("E921BA27-2E62-11D0-826F-080036FE2802"), CoClass(typeof(SaveAsFileDialogClass))]
    public interface SaveAsFileDialog : _DGMSaveAsFileDialog { }

    [ComImport, Guid("0C825B57-AFFB-11CF-9C92-08003601E60F"), CoClass(typeof(PrintClass))]
    public interface Print : IGMPrint { }

    [ComImport, Guid("e921ba1e-2e62-11d0-826f-080036fe2802"), CoClass(typeof(BrowseFolderDialogClass))]
    public interface BrowseFolderDialog : _DGMBrowseFolderDialog { }

    /// <summary>
    /// Like Connections, this interface combines the method interface with the event interface, so
    /// one reference serves both calls and event subscription.
    /// </summary>
    [ComImport, Guid("437fa320-dacb-11cf-a1a2-08003601d502"), CoClass(typeof(ConnectionStandIn))]
    public interface Connection : DGMConnection, DGMConnectionEvents_Event { }

    [ComImport, Guid("CBB3F470-BFA8-11cf-BB92-080036B51902"), CoClass(typeof(ClipboardServiceClass))]
    public interface ClipboardService : UDTService, DGMClipboardEvents_Event { }
}
