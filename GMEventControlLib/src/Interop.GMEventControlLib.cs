/*
 * Forwards events that arrive through the _DGMEventControlEvents interface to .NET delegates. Each
 * interface method checks its own delegate field and, when one is set, calls it with the same
 * arguments in the same order. The public fields are the only state, so code holding a sink
 * chooses which events reach managed handlers by assigning those fields. Events with no assigned
 * handler are dropped without error.
 */
namespace GMEventControlLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// FHidden marks the type as hidden in any exported type library. ClassInterfaceType.None stops
    /// COM from generating a class interface, so COM callers see the sink only through the
    /// interfaces it implements.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _DGMEventControlEvents_SinkHelper : _DGMEventControlEvents
    {
        // Fields
        public _DGMEventControlEvents_LostFocusEventHandler m_LostFocusDelegate;
        public _DGMEventControlEvents_GainedFocusEventHandler m_GainedFocusDelegate;
        public _DGMEventControlEvents_OnSizeEventHandler m_OnSizeDelegate;
        public _DGMEventControlEvents_MoveEventHandler m_MoveDelegate;
        public _DGMEventControlEvents_DestroyEventHandler m_DestroyDelegate;
        public _DGMEventControlEvents_DblClickEventHandler m_DblClickDelegate;
        public _DGMEventControlEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DGMEventControlEvents_ClickEventHandler m_ClickDelegate;
        public _DGMEventControlEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DGMEventControlEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DGMEventControlEvents_KeyUpEventHandler m_KeyUpDelegate;
        public _DGMEventControlEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _DGMEventControlEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _DGMEventControlEvents_CloseEventHandler m_CloseDelegate;
        public _DGMEventControlEvents_WheelRotateEventHandler m_WheelRotateDelegate;
        public _DGMEventControlEvents_ActivateEventHandler m_ActivateDelegate;
        public _DGMEventControlEvents_DeactivateEventHandler m_DeactivateDelegate;
        /// <summary>
        /// The sink sets this to 0 on construction and reads it nowhere else. It is public so the
        /// code that owns the sink can store and read the value.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The constructor is internal, so only code in the same assembly can create a sink. Every
        /// handler starts as null, so each event does nothing until a delegate is assigned.
        /// </summary>
        internal _DGMEventControlEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_LostFocusDelegate = null;
            m_GainedFocusDelegate = null;
            m_OnSizeDelegate = null;
            m_MoveDelegate = null;
            m_DestroyDelegate = null;
            m_DblClickDelegate = null;
            m_MouseUpDelegate = null;
            m_ClickDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_KeyUpDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyDownDelegate = null;
            m_CloseDelegate = null;
            m_WheelRotateDelegate = null;
            m_ActivateDelegate = null;
            m_DeactivateDelegate = null;
        }

        // Methods
        public void LostFocus(object a)
        {
            // Calling a null delegate would throw a NullReferenceException back into the caller
            // that raised the event. This check turns an unhandled event into a no-op, and every
            // method below repeats the same pattern.
            if (m_LostFocusDelegate != null)
            {
                m_LostFocusDelegate(a);
            }
        }

        public void GainedFocus(object a)
        {
            if (m_GainedFocusDelegate != null)
            {
                m_GainedFocusDelegate(a);
            }
        }

        public void OnSize(int a, int b, int c)
        {
            if (m_OnSizeDelegate != null)
            {
                m_OnSizeDelegate(a, b, c);
            }
        }

        public void Move(int a, int b, int c, int d)
        {
            if (m_MoveDelegate != null)
            {
                m_MoveDelegate(a, b, c, d);
            }
        }

        public void Destroy(int a)
        {
            if (m_DestroyDelegate != null)
            {
                m_DestroyDelegate(a);
            }
        }

        /// <summary>
        /// DblClick, MouseUp, Click, MouseMove, MouseDown and WheelRotate each pass an object, two
        /// ints and six doubles on to their handler without looking at or changing them.
        /// </summary>
        public void DblClick(object a, int b, int c, double d, double e, double f, double g, double h, double i)
        {
            if (m_DblClickDelegate != null)
            {
                m_DblClickDelegate(a, b, c, d, e, f, g, h, i);
            }
        }

        public void MouseUp(object a, int b, int c, double d, double e, double f, double g, double h, double i)
        {
            if (m_MouseUpDelegate != null)
            {
                m_MouseUpDelegate(a, b, c, d, e, f, g, h, i);
            }
        }

        public void Click(object a, int b, int c, double d, double e, double f, double g, double h, double i)
        {
            if (m_ClickDelegate != null)
            {
                m_ClickDelegate(a, b, c, d, e, f, g, h, i);
            }
        }

        public void MouseMove(object a, int b, int c, double d, double e, double f, double g, double h, double i)
        {
            if (m_MouseMoveDelegate != null)
            {
                m_MouseMoveDelegate(a, b, c, d, e, f, g, h, i);
            }
        }

        public void MouseDown(object a, int b, int c, double d, double e, double f, double g, double h, double i)
        {
            if (m_MouseDownDelegate != null)
            {
                m_MouseDownDelegate(a, b, c, d, e, f, g, h, i);
            }
        }

        public void KeyUp(object a, int b, int c)
        {
            if (m_KeyUpDelegate != null)
            {
                m_KeyUpDelegate(a, b, c);
            }
        }

        /// <summary>
        /// KeyPress passes one int after the object, while KeyUp and KeyDown pass two.
        /// </summary>
        public void KeyPress(object a, int b)
        {
            if (m_KeyPressDelegate != null)
            {
                m_KeyPressDelegate(a, b);
            }
        }

        public void KeyDown(object a, int b, int c)
        {
            if (m_KeyDownDelegate != null)
            {
                m_KeyDownDelegate(a, b, c);
            }
        }

        public void Close(int a)
        {
            if (m_CloseDelegate != null)
            {
                m_CloseDelegate(a);
            }
        }

        public void WheelRotate(object a, int b, int c, double d, double e, double f, double g, double h, double i)
        {
            if (m_WheelRotateDelegate != null)
            {
                m_WheelRotateDelegate(a, b, c, d, e, f, g, h, i);
            }
        }

        /// <summary>
        /// Activate passes two bool values through unchanged. Deactivate below passes one.
        /// </summary>
        public void Activate(object a, bool b, bool c)
        {
            if (m_ActivateDelegate != null)
            {
                m_ActivateDelegate(a, b, c);
            }
        }

        public void Deactivate(object a, bool b)
        {
            // When several handlers are combined in this field, an exception from one of them
            // stops the rest. That exception then goes to the caller of Deactivate.
            if (m_DeactivateDelegate != null)
            {
                m_DeactivateDelegate(a, b);
            }
        }
    }
}
