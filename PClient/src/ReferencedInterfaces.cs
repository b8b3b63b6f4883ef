/*
 * Declares COM-facing client interfaces: three with no members of their own, a name/value
 * property, and a pipe description whose members carry explicit COM marshaling.
 */
namespace PClient
{
    using System.Runtime.InteropServices;

    public interface ExtendedPropertySet { }
    public interface SpatialFilter { }
    public interface GDOServerRegEntry : DGDOServerRegEntry { }

    [CoClass(typeof(GMPropertyStandIn))]
    public interface GMProperty
    {
        /// <summary>
        /// BStr marshals the string as a COM BSTR in both directions, and Struct on the object
        /// members below marshals them as VARIANT, so Value and SpatialFilter may hold any
        /// VARIANT-compatible value.
        /// </summary>
        string Name { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        object Value { [return: MarshalAs(UnmanagedType.Struct)] get; [param: In, MarshalAs(UnmanagedType.Struct)] set; }
    }

    public interface OriginatingPipe
    {
        string Table { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        string Filter { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        string GeometryFieldName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        object SpatialFilter { [return: MarshalAs(UnmanagedType.Struct)] get; [param: In, MarshalAs(UnmanagedType.Struct)] set; }
        int SpatialOperator { get; [param: In] set; }
        /// <summary>
        /// OutputRecordset has only a getter, so callers can read the result recordset but cannot
        /// assign one.
        /// </summary>
        GRecordset OutputRecordset { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
