/*
 * Declares the base interfaces that the CoClass interfaces inherit. None of them carries a
 * ComImport or Guid attribute here, and all of them except _GraphicsTextPipe declare no members.
 */
namespace GMService
{
    using System.Runtime.InteropServices;

    public interface _ApplySpatialFilterService { }
    public interface _AttachTableService { }
    public interface _AutoPanService { }
    public interface _CoordGeocodePipe { }
    public interface _FeatureTreeviewService { }
    public interface _FieldProperty { }
    public interface _GMGeometryInfoPipe { }
    public interface _GeocodingDataset { }
    public interface _GeocodingDirectoryService { }
    public interface _GeometryInfoPipeCls { }
    public interface _MapViewTooltip { }

    /// <summary>
    /// Enum properties take values from TextAlignConstants and TextPlacementModeConstants. Strings
    /// cross as BSTRs and recordsets cross as COM interface pointers.
    /// </summary>
    public interface _GraphicsTextPipe
    {
        TextAlignConstants Alignment { get; [param: In] set; }
        TextPlacementModeConstants PointPlacementMode { get; [param: In] set; }
        string StringContent { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        string InputGeometryFieldName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        GRecordset InputRecordset { [return: MarshalAs(UnmanagedType.Interface)] get; [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        string OutputGeometryFieldName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Has a getter only, unlike InputRecordset, so callers cannot assign an output recordset
        /// through this interface.
        /// </summary>
        GRecordset OutputRecordset { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
