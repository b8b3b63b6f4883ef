/*
 * Both manager interfaces return CoordSystem marshalled as a COM interface, and IGMCoordSystemsMgr
 * also exposes AltCoordSystemPaths; the last three interfaces declare no members of their own.
 */
namespace PCSS
{
    using System.Runtime.InteropServices;

    public interface DGMCoordSystemsMgr
    {
        [DispId(0)]
        CoordSystem CoordSystem { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    public interface IGMCoordSystemsMgr
    {
        CoordSystem CoordSystem { [return: MarshalAs(UnmanagedType.Interface)] get; }
        AltCoordSystemPaths AltCoordSystemPaths { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    public interface CoordSystem : DGMCoordSystem { }
    public interface AltCoordSystemPath { }
    public interface AltCoordSystemPaths { }
}
