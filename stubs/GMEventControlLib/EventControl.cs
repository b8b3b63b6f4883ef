// Stand-in for GeoMedia's event control: passes the mouse, key, double-click and wheel events of the map views added to it on.
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using MapviewLib;

namespace GMEventControlLib
{
    // Buttons: 1 left, 2 right, 4 middle; key and shiftState: 1 Shift, 2 Ctrl, 4 Alt; keyCode: the Windows key code.
    [Guid("2635E9FC-96C9-11CF-8638-08003601B01F")]
    public class EventControlStandIn : _DGMEventControl
    {
        _DGMEventControlEvents sink;
        public int HesitationTime { get; set; }
        public void Advise(object sink) => this.sink = (_DGMEventControlEvents)sink;

        public int AddMapView(GMMapView NewMapviewDispatch, object EventServer)
        {
            var view = (Control)NewMapviewDispatch;
            void Mouse(Action<object, int, int, double, double, double, double, double, double> raise, MouseEventArgs e, MouseButtons buttons)
            {
                double x = 0, y = 0, z = 0;
                NewMapviewDispatch.WindowToWorld(e.X, e.Y, ref x, ref y, ref z);
                raise(NewMapviewDispatch, Button(buttons), Shift(Control.ModifierKeys), e.X, e.Y, 0, x, y, z);
            }
            view.MouseDown += (s, e) => Mouse(sink.MouseDown, e, e.Button);
            view.MouseMove += (s, e) => Mouse(sink.MouseMove, e, Control.MouseButtons);
            view.MouseUp += (s, e) => Mouse(sink.MouseUp, e, e.Button);
            view.MouseDoubleClick += (s, e) => Mouse(sink.DblClick, e, e.Button);
            view.MouseWheel += (s, e) => Mouse((m, b, k, wx, wy, wz, x, y, z) => sink.WheelRotate(m, k, e.Delta, wx, wy, wz, x, y, z), e, e.Button);
            view.KeyDown += (s, e) => sink.KeyDown(NewMapviewDispatch, (int)e.KeyCode, Shift(e.Modifiers));
            return 0;
        }

        static int Button(MouseButtons b) => ((b & MouseButtons.Left) != 0 ? 1 : 0) | ((b & MouseButtons.Right) != 0 ? 2 : 0) | ((b & MouseButtons.Middle) != 0 ? 4 : 0);
        static int Shift(Keys k) => ((k & Keys.Shift) != 0 ? 1 : 0) | ((k & Keys.Control) != 0 ? 2 : 0) | ((k & Keys.Alt) != 0 ? 4 : 0);

        /// <summary>
        /// Unlike GeoMedia's control, RemoveMapView and every member below throw
        /// NotImplementedException here, so the handlers AddMapView attaches are never detached.
        /// </summary>
        int _DGMEventControl.RemoveMapView(GMMapView MapviewDispatch) => throw new NotImplementedException();
        int _DGMEventControl._Mouse(object pView, bool InGraphicView, int ActionButtonKey, double deviceX, double deviceY, double deviceZ, double worldX, double worldY, double worldZ) => throw new NotImplementedException();
        int _DGMEventControl._Keyboard(object pView, int Action, int KeyCode, int ShiftState) => throw new NotImplementedException();
        int _DGMEventControl._LostFocus(object PreviousViewPointer) => throw new NotImplementedException();
        int _DGMEventControl._GainedFocus(object NewViewPointer) => throw new NotImplementedException();
        int _DGMEventControl._OnSize(int HandleToWindow, int ChangeInX, int ChangeInY) => throw new NotImplementedException();
        int _DGMEventControl._Move(int HandleToWindow, int WindowX, int WindowY, int WindowZ) => throw new NotImplementedException();
        int _DGMEventControl._Close(int HandleToWindow) => throw new NotImplementedException();
        int _DGMEventControl._Destroy(int HandleToWindow) => throw new NotImplementedException();
        int _DGMEventControl._WheelRotate(object pView, int Key, int RotationDelta, double deviceX, double deviceY, double deviceZ, double worldX, double worldY, double worldZ) => throw new NotImplementedException();
        int _DGMEventControl._Activate(object pView, bool FromClick, bool Minimized) => throw new NotImplementedException();
        int _DGMEventControl._Deactivate(object pView, bool Minimized) => throw new NotImplementedException();
        void _DGMEventControl.AboutBox() => throw new NotImplementedException();
    }
}
