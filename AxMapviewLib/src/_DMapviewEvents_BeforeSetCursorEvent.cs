/*
 * Mutable argument object for BeforeSetCursor; handlers may overwrite plOutputCursor, which the
 * multicaster reads back afterward.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;
using MapviewLib;
using PView;
using PCSS;

namespace AxMapviewLib 
{
  public class _DMapviewEvents_BeforeSetCursorEvent  {
    public int lInputCursor;

    public int plOutputCursor;

    public _DMapviewEvents_BeforeSetCursorEvent(int lInputCursor, int plOutputCursor)  {
      this.lInputCursor = lInputCursor;
      this.plOutputCursor = plOutputCursor;
    }
  }
}
