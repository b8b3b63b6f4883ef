/*
 * Declares the COM interface EventControl; its CoClass attribute makes `new EventControl()` create
 * an EventControlClass, joining the control's dispatch methods and event interface.
 */
namespace GMEventControlLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Shares its GUID with EventControlClass, so both resolve to the same COM class.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("2635E9FC-96C9-11CF-8638-08003601B01F")]
    [CoClassAttribute(typeof(EventControlClass))]
    public interface EventControl : _DGMEventControl, _DGMEventControlEvents_Event
    {
    }

    /// <summary>
    /// Hidden from COM and empty here.
    /// </summary>
    [ComVisibleAttribute(false)]
    public interface _DGMEventControlEvents_Event
    {
    }
}
