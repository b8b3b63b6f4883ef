/*
 * Relays the COM control's BeforeSetCursor callback to the owning AxGMMapView: the arguments are
 * wrapped in an event object, the parent raises its event, and the possibly changed output cursor
 * is handed back.
 */
using System.Windows.Forms;
using System.Runtime.InteropServices;
using AxHost = System.Windows.Forms.AxHost;
using MapviewLib;
using PView;
using PCSS;

namespace AxMapviewLib {
  [ClassInterface(ClassInterfaceType.None)]
  public class AxGMMapViewEventMulticaster : _DMapviewEvents  {
    private AxGMMapView parent;

    public AxGMMapViewEventMulticaster(AxGMMapView parent) {
      this.parent = parent;
    }

    public virtual void BeforeSetCursor(int lInputCursor, ref int plOutputCursor) {
      _DMapviewEvents_BeforeSetCursorEvent _DMapviewEvents_BeforeSetCursorEvent_ = new _DMapviewEvents_BeforeSetCursorEvent(lInputCursor, plOutputCursor);
      this.parent.RaiseOnBeforeSetCursor(this.parent, _DMapviewEvents_BeforeSetCursorEvent_);
      // Read back after the handlers run, so a handler's change reaches the COM caller through the
      // ref parameter.
      plOutputCursor = _DMapviewEvents_BeforeSetCursorEvent_.plOutputCursor;
    }
  }
}
