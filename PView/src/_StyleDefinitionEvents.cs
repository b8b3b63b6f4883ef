/*
 * Declares a COM-imported, IUnknown-based event interface, so its calls bind through the vtable
 * rather than IDispatch. It has a single Change notification with no arguments and no result.
 */
namespace PView
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [ComImport()]
    [GuidAttribute("0971346E-9D72-11D5-9283-0000E22B9EF0")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FNonExtensible)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    public interface _StyleDefinitionEvents
    {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Change();
    }
}
