/*
 * Declares a second IUnknown-based interface for the unit tables. It has the same members in the
 * same order as IGMUnitsOfMeasureTables, except that GetUnitIDs takes an optional Filter. Its GUID
 * is different, so a caller holding the first interface must cast to this one separately. That
 * cast succeeds only if the object answers a query for this GUID. A failing HRESULT surfaces as an
 * exception because no member preserves its signature.
 */
namespace PCSS {
    using System;
    using System.Runtime.InteropServices;

    
    /// <summary>
    /// This interface has its own vtable layout. Keep member order unchanged, because native calls
    /// bind by slot position and not by name.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [Guid("3EB69073-512E-413D-8B70-04E799F1754B")]
[System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
[System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(272)))]
public interface IGMUnitsOfMeasureTables2 {
        
        /// <summary>
        /// Same signature as in IGMUnitsOfMeasureTables. The returned int is the ID type used by
        /// ConvertUnitToUnit, DeleteUserDefinedUnit and GetUnitName.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int AddUserDefinedUnit(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.UnitTypeConstants UnitType, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string UnitName, 
                    [System.Runtime.InteropServices.InAttribute()] double NumCompBaseUnits, 
                    [System.Runtime.InteropServices.InAttribute()] double UnitOffset, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string AppName, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string AppVersionStr);
                
        /// <summary>
        /// Converts ValueIn from UnitIDFrom to UnitIDTo. Both IDs are read within UnitType, and the
        /// result is returned directly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        double ConvertUnitToUnit(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.UnitTypeConstants UnitType, 
                    [System.Runtime.InteropServices.InAttribute()] double ValueIn, 
                    [System.Runtime.InteropServices.InAttribute()] int UnitIDFrom, 
                    [System.Runtime.InteropServices.InAttribute()] int UnitIDTo);
                
        /// <summary>
        /// Needs the same application name and version arguments as AddUserDefinedUnit, along with
        /// the unit ID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DeleteUserDefinedUnit(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.UnitTypeConstants UnitType, 
                    [System.Runtime.InteropServices.InAttribute()] int UnitID, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string AppName, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string AppVersionStr);
                
        /// <summary>
        /// Returns a single int for the given unit type, in the same int form as the unit IDs in
        /// this interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetCompBaseUnit(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.UnitTypeConstants UnitType);

        /// <summary>
        /// Filter is an optional VARIANT. If it is omitted from C#, Type.Missing is passed. Adding
        /// this parameter is the only difference between this interface and the first one, and it
        /// is what shifts GetUnitIDs' signature.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        PCSS.UnitIDs GetUnitIDs(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.UnitTypeConstants UnitType, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.Optional()] object Filter);
                
        /// <summary>
        /// CaseFlag is also optional. Leaving it out sends a missing-argument VARIANT, so the COM
        /// object picks its own behaviour.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetUnitID(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.UnitTypeConstants UnitType, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string UnitName, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.Optional()] object CaseFlag);
                
        /// <summary>
        /// Lookup is by ID alone, without a unit type, and the name is returned as a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetUnitName(
                    [System.Runtime.InteropServices.InAttribute()] int UnitID);
                
        /// <summary>
        /// Takes only the application name and version pair and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LoadUserDefinedUnits(
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string AppName, 
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string AppVersionStr);
    }

}
