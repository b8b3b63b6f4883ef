/*
 * Exposes a COM coclass to .NET so that managed code can create it and call unit-of-measure
 * routines on it: adding and deleting user-defined units, converting a value between two units,
 * looking up unit IDs and names, and loading user-defined units. The runtime supplies every method
 * body and forwards each call to the native object. The same native operations are reachable
 * through the public methods and through explicit implementations of IGMUnitsOfMeasureTables2 and
 * IGMUnitsOfMeasureTables. User-defined units are added, deleted and loaded with the same AppName
 * and AppVersionStr pair.
 */
namespace PCSS
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// ComImport with this CLSID and FCanCreate makes `new UnitsOfMeasureClass()` create the native
    /// object through COM. ClassInterfaceType.None means no class interface is generated, so COM
    /// clients reach it only through the listed interfaces.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("BB814580-C2DD-11CE-AF4F-08003601E529"), ClassInterface(ClassInterfaceType.None), ComImport]
    public class UnitsOfMeasureClass : DGMUnitsOfMeasure, UnitsOfMeasure, IGMUnitsOfMeasureTables2, IGMUnitsOfMeasureTables
    {
        /// <summary>
        /// PreserveSig keeps each public signature exactly as declared, so the runtime does not
        /// turn a failing HRESULT into an exception on these calls. DispIds 100 to 107 (0x65 to
        /// 0x6b) must match the native dispatch IDs for late-bound calls to reach the right method.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        public virtual extern int AddUserDefinedUnit([In] UnitTypeConstants UnitType, [In, MarshalAs(UnmanagedType.BStr)] string UnitName, [In] double NumCompBaseUnits, [In] double UnitOffset, [In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
        /// <summary>
        /// The conversion depends on UnitType, and the source and target units are given as int
        /// IDs, the same type GetUnitID and GetCompBaseUnit return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        public virtual extern double ConvertUnitToUnit([In] UnitTypeConstants UnitType, [In] double ValueIn, [In] int UnitIDFrom, [In] int UnitIDTo);
        /// <summary>
        /// This call takes the same AppName and AppVersionStr pair as AddUserDefinedUnit and
        /// LoadUserDefinedUnits.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        public virtual extern void DeleteUserDefinedUnit([In] UnitTypeConstants UnitType, [In] int UnitID, [In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x67)]
        public virtual extern int GetCompBaseUnit([In] UnitTypeConstants UnitType);
        /// <summary>
        /// The result is marshalled as a COM interface pointer and wrapped as UnitIDs. The Filter
        /// argument is sent as a VARIANT and may be left out because of [Optional].
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern UnitIDs GetUnitIDs([In] UnitTypeConstants UnitType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Filter);
        /// <summary>
        /// UnitName is marshalled as a BSTR, and CaseFlag is an optional VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x69)]
        public virtual extern int GetUnitID([In] UnitTypeConstants UnitType, [In, MarshalAs(UnmanagedType.BStr)] string UnitName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CaseFlag);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6a)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetUnitName([In] int UnitID);
        /// <summary>
        /// Takes no unit type, only the same application name and version strings passed to
        /// AddUserDefinedUnit and DeleteUserDefinedUnit.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6b)]
        public virtual extern void LoadUserDefinedUnits([In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
        /// <summary>
        /// Calls made through an IGMUnitsOfMeasureTables2 reference bind to these explicit
        /// implementations. They have no PreserveSig, so the runtime applies standard HRESULT
        /// translation to them, unlike the public methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern int IGMUnitsOfMeasureTables2.AddUserDefinedUnit([In] UnitTypeConstants UnitType, [In, MarshalAs(UnmanagedType.BStr)] string UnitName, [In] double NumCompBaseUnits, [In] double UnitOffset, [In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern double IGMUnitsOfMeasureTables2.ConvertUnitToUnit([In] UnitTypeConstants UnitType, [In] double ValueIn, [In] int UnitIDFrom, [In] int UnitIDTo);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IGMUnitsOfMeasureTables2.DeleteUserDefinedUnit([In] UnitTypeConstants UnitType, [In] int UnitID, [In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern int IGMUnitsOfMeasureTables2.GetCompBaseUnit([In] UnitTypeConstants UnitType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        extern UnitIDs IGMUnitsOfMeasureTables2.GetUnitIDs([In] UnitTypeConstants UnitType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Filter);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern int IGMUnitsOfMeasureTables2.GetUnitID([In] UnitTypeConstants UnitType, [In, MarshalAs(UnmanagedType.BStr)] string UnitName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CaseFlag);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IGMUnitsOfMeasureTables2.GetUnitName([In] int UnitID);
        /// <summary>
        /// This is the last explicit IGMUnitsOfMeasureTables2 member; the IGMUnitsOfMeasureTables
        /// members below repeat the same signatures, except for GetUnitIDs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IGMUnitsOfMeasureTables2.LoadUserDefinedUnits([In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
        /// <summary>
        /// Calls made through the older IGMUnitsOfMeasureTables interface bind to this group. The
        /// parameters and marshalling match the IGMUnitsOfMeasureTables2 members above.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern int IGMUnitsOfMeasureTables.AddUserDefinedUnit([In] UnitTypeConstants UnitType, [In, MarshalAs(UnmanagedType.BStr)] string UnitName, [In] double NumCompBaseUnits, [In] double UnitOffset, [In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern double IGMUnitsOfMeasureTables.ConvertUnitToUnit([In] UnitTypeConstants UnitType, [In] double ValueIn, [In] int UnitIDFrom, [In] int UnitIDTo);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IGMUnitsOfMeasureTables.DeleteUserDefinedUnit([In] UnitTypeConstants UnitType, [In] int UnitID, [In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern int IGMUnitsOfMeasureTables.GetCompBaseUnit([In] UnitTypeConstants UnitType);
        /// <summary>
        /// Unlike its neighbours, this is a public virtual method rather than an explicit
        /// implementation, so the class exposes both the one-argument and the two-argument
        /// GetUnitIDs. It has no Filter parameter and no DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern UnitIDs GetUnitIDs([In] UnitTypeConstants UnitType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern int IGMUnitsOfMeasureTables.GetUnitID([In] UnitTypeConstants UnitType, [In, MarshalAs(UnmanagedType.BStr)] string UnitName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CaseFlag);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IGMUnitsOfMeasureTables.GetUnitName([In] int UnitID);
        /// <summary>
        /// Like the rest of this group, it carries no DispId and is reachable only through an
        /// IGMUnitsOfMeasureTables reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IGMUnitsOfMeasureTables.LoadUserDefinedUnits([In, MarshalAs(UnmanagedType.BStr)] string AppName, [In, MarshalAs(UnmanagedType.BStr)] string AppVersionStr);
    }
}
