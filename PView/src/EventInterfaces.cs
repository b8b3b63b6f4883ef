/*
 * Declares three empty event interfaces, each hidden from COM and linked by ComEventInterface to a
 * source interface and an event provider type.
 */
namespace PView
{
    using System.Runtime.InteropServices;

    [ComVisible(false), ComEventInterface(typeof(_ILegendEvents), typeof(_ILegendEvents_EventProvider))]
    public interface _ILegendEvents_Event { }

    [ComVisible(false), ComEventInterface(typeof(IGMLegendEntryEvents), typeof(IGMLegendEntryEvents_EventProvider))]
    public interface IGMLegendEntryEvents_Event { }

    /// <summary>
    /// StyleDefinitionClass implements this interface, so its events go through
    /// _StyleDefinitionEvents_EventProvider.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(_StyleDefinitionEvents), typeof(_StyleDefinitionEvents_EventProvider))]
    public interface _StyleDefinitionEvents_Event { }
}
