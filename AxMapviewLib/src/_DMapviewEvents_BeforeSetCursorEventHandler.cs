/*
 * Handler signature for BeforeSetCursor; handlers receive the sender and a mutable cursor
 * argument.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;
using MapviewLib;
using PView;
using PCSS;

namespace AxMapviewLib {
  public delegate void _DMapviewEvents_BeforeSetCursorEventHandler(object sender, _DMapviewEvents_BeforeSetCursorEvent e);
}
