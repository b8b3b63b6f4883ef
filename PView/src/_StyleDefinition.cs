/*
 * Declares a COM-imported dual dispatch interface for a style definition. It exposes a collection
 * of child definitions and a collection of properties, and it can produce either a link or a copy
 * of itself.
 */
namespace PView
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    [ComImport()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [GuidAttribute("09713455-9D72-11D5-9283-0000E22B9EF0")]
    public interface _StyleDefinition
    {
        StyleDefinitions StyleDefinitions { get; }
        StyleProperties StyleProperties { get; }
        
        /// <summary>
        /// Takes no arguments and returns a StyleDefinition through the interface marshaler. Copy
        /// below has the same shape.
        /// </summary>
        [DispIdAttribute(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        PView.StyleDefinition CreateLink();
        
        [DispIdAttribute(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        PView.StyleDefinition Copy();
    }
}
