/*
 * Delegate matching the argument-free Change event, hidden from COM.
 */
namespace PView
{
    using System.Runtime.CompilerServices;
    
    
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _StyleDefinitionEvents_ChangeEventHandler();
}
