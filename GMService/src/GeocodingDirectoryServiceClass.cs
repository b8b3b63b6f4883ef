/*
 * Wraps a COM directory service that looks up datasets, address definitions and address
 * transformations by dataset name, and loads the directory from a file. Every method is extern and
 * forwarded to the native object. Strings travel as BSTRs and objects as interface pointers.
 * ComSourceInterfaces together with __GeocodingDirectoryService_Event lets .NET code subscribe to
 * events the COM object raises.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [CoClass(typeof(GeocodingDirectoryServiceClass)), Guid("0184AADC-1F16-4130-9764-EC4B2B13055B")]
    public interface GeocodingDirectoryService : _GeocodingDirectoryService
    {
    }

    /// <summary>
    /// The source-interface string is null-separated and ends in a double null, naming
    /// __GeocodingDirectoryService as the event interface.
    /// </summary>
    [ComSourceInterfaces("GMService.__GeocodingDirectoryService\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport, Guid("0184AADC-1F16-4130-9764-EC4B2B13055B"), ClassInterface(ClassInterfaceType.None)]
    public class GeocodingDirectoryServiceClass : _GeocodingDirectoryService, GeocodingDirectoryService, __GeocodingDirectoryService_Event
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60030009)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern GCHELPERSLib.AddressTransformation GetAddressTransformation([In, MarshalAs(UnmanagedType.BStr)] string DatasetName, [MarshalAs(UnmanagedType.Interface), In, Out] ref GCHELPERSLib.AddressDefinition SelectedDefinition);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern GeocodingDataset GetDatasetByName([MarshalAs(UnmanagedType.BStr), In] string DatasetName);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030004)]
        public virtual extern PClient.GMCollection GetAddressDefinitionsByDatasetName([In, MarshalAs(UnmanagedType.BStr)] string DatasetName);
        /// <summary>
        /// Comes back as an untyped Array marshaled from a SAFEARRAY, so callers must cast its
        /// elements themselves.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030005)]
        public virtual extern Array GetDatasetNamesByAddressDefinition([MarshalAs(UnmanagedType.Interface), In, Out] ref GCHELPERSLib.AddressDefinition AddressDefinition);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030006)]
        public virtual extern void LoadDirectory([MarshalAs(UnmanagedType.BStr), In] string FileName);
    }
}
