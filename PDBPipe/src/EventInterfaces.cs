/*
 * Declares member-less event interfaces hidden from COM by ComVisible(false), listed as second
 * bases by coclass interfaces.
 */
namespace PDBPipe
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public interface ExtendedPropertySetEvents_Event { }

    [ComVisible(false)]
    public interface _GMRecordsetsEvents_Event { }

    [ComVisible(false)]
    public interface _IndexCachePipeEvents_Event { }
}
