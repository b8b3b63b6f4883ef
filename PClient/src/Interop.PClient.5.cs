/*
 * Declares enums for property change kinds, snap results, transform direction and Z handling, plus
 * COM wrappers for recordset notifications, a spatial filter collection, statistics ranges,
 * snapping, coordinate transforms, a save-as dialog, printing and a UDTService interface. The
 * transform service hands out PCSS.AltCoordSystemPath objects through its Create and Get methods,
 * and those objects are what TransformGeometry takes along with a TransformDirectionConstants
 * value. The snap methods return the snap kind as an int or VARIANT that maps onto
 * SnapTypeConstants. Every wrapper method is an extern call into COM with no managed body.
 */
namespace PClient
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;
    using System.Reflection;

    /// <summary>
    /// TypeLibType 16 is FHidden. The values are 1 to 4 in sequence, not separate bits, so 3
    /// (gmpctAppended) also equals gmpctName | gmpctValue; compare them with == and not as flags.
    /// </summary>
    [TypeLibType((short) 16)]
    public enum PropertyChangeTypeConstants
    {
        gmpctName = 0x1,
        gmpctValue = 0x2,
        gmpctAppended = 0x3,
        gmpctRemoved = 0x4
    }

    /// <summary>
    /// The values fall in groups: -1; 0 to 2; 0x3e9 to 0x3ee (1001 to 1006, with 1005 absent);
    /// 0x44c to 0x44d (1100 to 1101); and 0x4b1 to 0x4b3 (1201 to 1203). Casting the int snapType
    /// from SnapToLocatedObject or SnapToGeometry to this enum does not fail, even for an unlisted
    /// number.
    /// </summary>
    public enum SnapTypeConstants
    {
        /// <summary>
        /// Since -1 is not zero, default(SnapTypeConstants) is gmssOnElement and not
        /// gmssNotSnapped.
        /// </summary>
        gmssNotSnapped = -1,
        gmssOnElement = 0,
        gmssOnVertex = 1,
        gmssOnEndVertex = 2,
        gmssOnOrigin = 0x3e9,
        gmssOnCorner = 0x3ea,
        gmssOnMidPoint = 0x3eb,
        gmssOnEndPoint = 0x3ec,
        gmssOnDerivedMidPoint = 0x3ee,
        gmssOnElementParallel = 0x44c,
        gmssOnParallel = 0x44d,
        gmssOnIntersection = 0x4b1,
        gmssOnTangent = 0x4b2,
        gmssOnPerpendicular = 0x4b3
    }

    /// <summary>
    /// This is the Direction argument of ServerTransServiceClass.TransformGeometry.
    /// </summary>
    [Guid("80420DD0-F536-11CF-A1AB-08003601D502")]
    public enum TransformDirectionConstants
    {
        gmtdToServer = 0,
        gmtdFromServer = 0x1
    }

    /// <summary>
    /// The two values are separate bits 1 and 2. The enum has no [Flags], so a combined value of 3
    /// prints as the number 3.
    /// </summary>
    [Guid("09713487-9D72-11D5-9283-0000E22B9EF0")]
    [TypeLibType((short) 16)]
    public enum ZValueConstants
    {
        gmgesIgnoreZ = 0x1,
        gmgesCalculateDeltaZ = 0x2
    }

    /// <summary>
    /// IUnknown-based and hidden (208 sets FHidden, FDual and FNonExtensible). A managed class
    /// implementing it is called by vtable slot, so keep the four methods in this order.
    /// </summary>
    [Guid("D5A4B051-D05E-11CF-B328-08003601C5B4")]
    [ComImport]
    [TypeLibType((short) 208)]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface RecordsetListener
    {
        /// <summary>
        /// NotificationHandle is an int handle passed alongside the changed GRecordset.
        /// MembershipChanged passes the same pair.
        /// </summary>
        [DispId(0x60010000)]
        [TypeLibFunc((short) 0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RowsChanged([In] int NotificationHandle, [In] [MarshalAs(UnmanagedType.Interface)] GRecordset ModifiedRs);
        [DispId(0x60010001)]
        [TypeLibFunc((short) 0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MembershipChanged([In] int NotificationHandle, [In] [MarshalAs(UnmanagedType.Interface)] GRecordset ModifiedRs);
        /// <summary>
        /// CanRefresh and StatusChanged get only the recordset, with no handle.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short) 0x40)]
        [DispId(0x60010002)]
        void CanRefresh([In] [MarshalAs(UnmanagedType.Interface)] GRecordset ModifiedRs);
        [DispId(0x60010003)]
        [TypeLibFunc((short) 0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void StatusChanged([MarshalAs(UnmanagedType.Interface), In] GRecordset ModifiedRs);
    }

    /// <summary>
    /// DispId 0 on Item together with DefaultMember("Item") makes Item the default member.
    /// Implementing IEnumerable lets foreach walk the filters through GetEnumerator.
    /// </summary>
    [Guid("7EAFFB71-35E3-11D0-A1C4-08003601D502")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType((short) 2)]
    [DefaultMember("Item")]
    public class SpatialFiltersClass : DGMSpatialFilters, SpatialFilters, IEnumerable
    {
        /// <summary>
        /// Add creates a filter from a BSTR name and returns it, while Append takes a SpatialFilter
        /// that already exists.
        /// </summary>
        [TypeLibFunc((short) 0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020007)]
        public virtual extern SpatialFilter Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public extern virtual SpatialFilter Item([MarshalAs(UnmanagedType.Struct), In] object index);
        /// <summary>
        /// Delete returns nothing. Remove takes the same VARIANT index and hands back the removed
        /// SpatialFilter.
        /// </summary>
        [DispId(0x60020009)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short) 0x40)]
        public virtual extern void Delete([MarshalAs(UnmanagedType.Struct), In] object index);
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the COM enumerator returned by
        /// the server in a .NET IEnumerator.
        /// </summary>
        [TypeLibFunc((short) 0x40)]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        [DispId(0x6002000b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Append([In, MarshalAs(UnmanagedType.Interface)] SpatialFilter SpatialFilter);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000c)]
        public virtual extern SpatialFilter Remove([MarshalAs(UnmanagedType.Struct), In] object index);
    }

    [Guid("37DA93B1-8BFD-11CF-B970-08003601BCB7")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType((short) 2)]
    public class StatisticsServiceClass : _DGMStatisticsService, StatisticsService
    {
        /// <summary>
        /// The range count is passed by ref as a short, so the server may change it. Min, max and
        /// count come back as three VARIANTs, which are typically arrays.
        /// </summary>
        [DispId(0x6002000d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RangesByEqualCount([In, Out] ref short psNumberOfRanges, [MarshalAs(UnmanagedType.Struct)] out object pvMin, [MarshalAs(UnmanagedType.Struct)] out object pvMax, [MarshalAs(UnmanagedType.Struct)] out object pvCount);
        /// <summary>
        /// Unlike the other two range methods, this one also takes start and end values as VARIANT
        /// inputs.
        /// </summary>
        [DispId(0x6002000e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RangesByEqualRange([In, Out] ref short psNumberOfRanges, [In, MarshalAs(UnmanagedType.Struct)] object vStartValue, [In, MarshalAs(UnmanagedType.Struct)] object vEndValue, [MarshalAs(UnmanagedType.Struct)] out object pvMin, [MarshalAs(UnmanagedType.Struct)] out object pvMax, [MarshalAs(UnmanagedType.Struct)] out object pvCount);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000f)]
        public virtual extern void RangesByStandardDeviation([In, Out] ref short psNumberOfRanges, [MarshalAs(UnmanagedType.Struct)] out object pvMin, [MarshalAs(UnmanagedType.Struct)] out object pvMax, [MarshalAs(UnmanagedType.Struct)] out object pvCount);
    }

    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [TypeLibType((short) 2)]
    [Guid("3BACB624-206C-11D1-B880-00609738317A")]
    public class SnapServiceClass : DGMSnapService, SnapService
    {
        /// <summary>
        /// Tolerance is a double and the snap kinds are a single int.
        /// </summary>
        public virtual extern double SnapTolerance { get; set; }
        public virtual extern int SnapTypes { get; set; }
        /// <summary>
        /// Returns more than one candidate: GeometryCollection and Points outputs, with type,
        /// distance and indexes as VARIANTs rather than the typed outs of SnapToLocatedObject.
        /// </summary>
        [DispId(0x60020004)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool FindAllSnapPoints([In, MarshalAs(UnmanagedType.IDispatch)] object locatedObject, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point point, [MarshalAs(UnmanagedType.IDispatch)] out object parentGeometry, [MarshalAs(UnmanagedType.Interface)] out PBasic.GeometryCollection snapGeometry, [MarshalAs(UnmanagedType.Interface)] out PBasic.Points snapPoint, [MarshalAs(UnmanagedType.Struct)] out object snapType, [MarshalAs(UnmanagedType.Struct)] out object snapDistance, [MarshalAs(UnmanagedType.Struct)] out object keyPointIndex, [MarshalAs(UnmanagedType.Struct)] out object keyPointTotalIndex);
        /// <summary>
        /// The result comes back through typed outs, with snapType as an int that matches
        /// SnapTypeConstants. snapLine is an optional VARIANT out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020005)]
        public virtual extern bool SnapToLocatedObject([MarshalAs(UnmanagedType.IDispatch), In] object locatedObject, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point point, [MarshalAs(UnmanagedType.IDispatch)] out object parentGeometry, [MarshalAs(UnmanagedType.IDispatch)] out object snapGeometry, [MarshalAs(UnmanagedType.Interface)] out PBasic.point snapPoint, out int snapType, out double snapDistance, out int keyPointIndex, out int keyPointTotalIndex, [Optional, MarshalAs(UnmanagedType.Struct)] out object snapLine);
        /// <summary>
        /// Same outputs as SnapToLocatedObject except parentGeometry, because the caller passes the
        /// geometry directly.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020006)]
        public virtual extern bool SnapToGeometry([In, MarshalAs(UnmanagedType.IDispatch)] object Geometry, [In, MarshalAs(UnmanagedType.Interface)] PBasic.point point, [MarshalAs(UnmanagedType.IDispatch)] out object snapGeometry, [MarshalAs(UnmanagedType.Interface)] out PBasic.point snapPoint, out int snapType, out double snapDistance, out int keyPointIndex, out int keyPointTotalIndex, [MarshalAs(UnmanagedType.Struct), Optional] out object snapLine);
    }

    [Guid("42F40EB0-F531-11CF-A1AB-08003601D502")]
    [ComImport, ClassInterface(ClassInterfaceType.None)]
    [TypeLibType((short) 2)]
    public class ServerTransServiceClass : DGMServerTransService, ServerTransService
    {
        /// <summary>
        /// Builds the transform from a coordinate system GUID and a database.
        /// GetTransFromCSMtoServer takes the same inputs minus the database.
        /// </summary>
        [DispId(0x60020000)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CreateSimpleTransFromCSMtoServer([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Struct)] object CSGuid, [MarshalAs(UnmanagedType.Interface), In] GDatabase Database, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoServerTransformation);
        [DispId(0x60020001)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetTransFromCSMtoServer([MarshalAs(UnmanagedType.Interface), In] PCSS.CoordSystemsMgr CoordSystemsMgr, [MarshalAs(UnmanagedType.Struct), In] object CSGuid, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoServerTransformation);
        /// <summary>
        /// Transformation is typically one of the AltCoordSystemPath values produced by the Create
        /// and Get methods. Direction picks gmtdToServer (0) or gmtdFromServer (1).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020002)]
        public virtual extern void TransformGeometry([In, MarshalAs(UnmanagedType.IDispatch)] object Geometry, [MarshalAs(UnmanagedType.Interface), In] PCSS.AltCoordSystemPath Transformation, [In] TransformDirectionConstants Direction);
        [DispId(0x60020003)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CreateCSFromServer([In, MarshalAs(UnmanagedType.Struct)] object CSGuid, [In, MarshalAs(UnmanagedType.Interface)] GDatabase Database, [MarshalAs(UnmanagedType.Interface)] out PCSS.CoordSystem CoordSystem);
        /// <summary>
        /// Takes a GUID and database for each side but has no out parameter, so it returns no path
        /// to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020004)]
        public virtual extern void CreateSimpleTransFromServertoServer([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Struct)] object FirstCSGuid, [MarshalAs(UnmanagedType.Interface), In] GDatabase FirstDatabase, [In, MarshalAs(UnmanagedType.Struct)] object SecondCSGuid, [MarshalAs(UnmanagedType.Interface), In] GDatabase SecondDatabase);
        [DispId(0x60020005)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CreateCSFromGeometryField([In, MarshalAs(UnmanagedType.Interface)] GField GeometryField, [MarshalAs(UnmanagedType.Interface)] out PCSS.CoordSystem CoordSystem);
        /// <summary>
        /// The coordinate system comes from a file path given as a BSTR instead of from a GUID or a
        /// database.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020006)]
        public virtual extern void CreateSimpleTransFromCSMtoCSF([MarshalAs(UnmanagedType.Interface), In] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.BStr)] string CoordSystemFile, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoCSFTransformation);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020007)]
        public virtual extern void CreateSimpleTransFromCSMtoCS([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystem CoordSystem, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoCSTransformation);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60020008)]
        public virtual extern void CreateSimpleTransFromCSMtoGeometryField([In, MarshalAs(UnmanagedType.Interface)] PCSS.CoordSystemsMgr CoordSystemsMgr, [In, MarshalAs(UnmanagedType.Interface)] GField GeometryField, [MarshalAs(UnmanagedType.Interface)] out PCSS.AltCoordSystemPath CSMtoGeometryFieldTransformation);
    }

    /// <summary>
    /// TypeLibType 18 combines FCanCreate (2) and FHidden (16).
    /// </summary>
    [Guid("E921BA27-2E62-11D0-826F-080036FE2802")]
    [ComImport]
    [TypeLibType((short) 18)]
    [ClassInterface(ClassInterfaceType.None)]
    public class SaveAsFileDialogClass : _DGMSaveAsFileDialog, SaveAsFileDialog
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000e)]
        public virtual extern void Show();
    }

    /// <summary>
    /// Initialize takes the application and view-listener objects. Activate, the view and event
    /// methods, Deactivate and Terminate are the rest of its members.
    /// </summary>
    [Guid("0C825B57-AFFB-11CF-9C92-08003601E60F")]
    [ComImport]
    [TypeLibType((short) 18)]
    [ClassInterface(ClassInterfaceType.None)]
    public class PrintClass : IGMPrint, Print
    {
        [TypeLibFunc((short) 0x40)]
        [DispId(0x60030020)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.IDispatch)] object theApplication, [In, MarshalAs(UnmanagedType.IDispatch)] object theViewListener);
        [TypeLibFunc((short) 0x40)]
        [DispId(0x60030024)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Activate();
        /// <summary>
        /// Returns a bool for the given view window, so a caller can check it before calling
        /// Deactivate.
        /// </summary>
        [DispId(0x60030028)]
        [TypeLibFunc((short) 0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool CanDeactivate([MarshalAs(UnmanagedType.IDispatch), In] object pViewWindow);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short) 0x40)]
        [DispId(0x6003002c)]
        public virtual extern bool CanEnable();
        [TypeLibFunc((short) 0x40)]
        [DispId(0x60030030)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool CanActivate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short) 0x40)]
        [DispId(0x60030034)]
        public virtual extern void Deactivate();
        [DispId(0x60030038)]
        [TypeLibFunc((short) 0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AddView([MarshalAs(UnmanagedType.IDispatch), In] object theView);
        [DispId(0x6003003c)]
        [TypeLibFunc((short) 0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveView([MarshalAs(UnmanagedType.IDispatch), In] object theView);
        /// <summary>
        /// IgnoreEvents and RestoreEvents take the same view object and form a pair.
        /// </summary>
        [DispId(0x60030040)]
        [TypeLibFunc((short) 0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void IgnoreEvents([In, MarshalAs(UnmanagedType.IDispatch)] object theView);
        [TypeLibFunc((short) 0x40)]
        [DispId(0x60030044)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RestoreEvents([MarshalAs(UnmanagedType.IDispatch), In] object theView);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short) 0x40)]
        [DispId(0x60030048)]
        public virtual extern void Terminate();
        /// <summary>
        /// DispId 1 is the print call itself, taking the map view, an application name, a
        /// preference set and a help file name.
        /// </summary>
        [TypeLibFunc((short) 0x40)]
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Print([MarshalAs(UnmanagedType.IDispatch), In] object pMapView, [MarshalAs(UnmanagedType.BStr), In] string appName, [MarshalAs(UnmanagedType.IDispatch), In] object pDispPrefSet, [In, MarshalAs(UnmanagedType.BStr)] string helpFileName);
    }

    /// <summary>
    /// No InterfaceType is given, so the interop default InterfaceIsDual applies: both member order
    /// and DispIds 1 to 5 must stay fixed.
    /// </summary>
    [Guid("FD262CA1-E5B8-11CF-BBA9-080036B51902")]
    [ComImport]
    [TypeLibType((short) 4304)]
    public interface UDTService
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Copy([In, MarshalAs(UnmanagedType.IDispatch)] object pDataView);
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Cut([In, MarshalAs(UnmanagedType.IDispatch)] object pDataView);
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Paste([In, MarshalAs(UnmanagedType.IDispatch)] object pDataView);
        /// <summary>
        /// SnapShot takes a view, while RenderBitmap takes a map view and a double scale factor.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SnapShot([In, MarshalAs(UnmanagedType.IDispatch)] object pView);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RenderBitmap([In, MarshalAs(UnmanagedType.IDispatch)] object pMapView, [In] double ScaleFactor);
    }
}
