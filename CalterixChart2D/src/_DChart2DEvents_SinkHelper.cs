/*
 * Receives the chart control's events through the _DChart2DEvents interface and passes each one to
 * a matching delegate field. Outside code attaches a handler by storing it in the field for that
 * event. Each interface method checks its field and, when it is set, invokes it with the same
 * arguments, so values a handler writes to ref parameters flow back to the caller. A method whose
 * field is null does nothing.
 */
using System.Runtime.InteropServices;

namespace CalterixChart2D
{
    /// <summary>
    /// With ClassInterfaceType.None no class interface is exposed to COM, so COM callers reach this
    /// object only through the interfaces it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DChart2DEvents_SinkHelper : _DChart2DEvents
    {
        /// <summary>
        /// Each m_…Delegate field holds the handler for one event, and null means the event is
        /// ignored. Because the fields are public, assigning to one replaces its handler, while +=
        /// on the delegate adds another subscriber.
        /// </summary>
        public _DChart2DEvents_ZoomAxisModifyEventHandler m_ZoomAxisModifyDelegate;

        public _DChart2DEvents_RepaintEventHandler m_RepaintDelegate;

        public _DChart2DEvents_ResizeEventHandler m_ResizeDelegate;

        public _DChart2DEvents_View3DModifyEventHandler m_View3DModifyDelegate;

        public _DChart2DEvents_PlotAreaModifyEventHandler m_PlotAreaModifyDelegate;

        public _DChart2DEvents_ModifyStartEventHandler m_ModifyStartDelegate;

        public _DChart2DEvents_ModifyEndEventHandler m_ModifyEndDelegate;

        public _DChart2DEvents_MouseUpEventHandler m_MouseUpDelegate;

        public _DChart2DEvents_MouseMoveEventHandler m_MouseMoveDelegate;

        public _DChart2DEvents_MouseDownEventHandler m_MouseDownDelegate;

        public _DChart2DEvents_KeyUpEventHandler m_KeyUpDelegate;

        public _DChart2DEvents_KeyPressEventHandler m_KeyPressDelegate;

        public _DChart2DEvents_KeyDownEventHandler m_KeyDownDelegate;

        public _DChart2DEvents_ErrorEventHandler m_ErrorDelegate;

        public _DChart2DEvents_DblClickEventHandler m_DblClickDelegate;

        public _DChart2DEvents_ClickEventHandler m_ClickDelegate;

        /// <summary>
        /// Set to zero at construction; no method in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The six bounds and isOK are all by ref, so the handler can rewrite the zoom range or the
        /// isOK flag, and the caller reads them back after the call.
        /// </summary>
        public void ZoomAxisModify(ref double xMin, ref double xMax, ref double yMin, ref double yMax, ref double y2Min, ref double y2Max, ref bool isOK)
        {
            // With no handler, the bounds and isOK return exactly as passed in. A multicast
            // delegate runs every subscriber in order against the same ref variables: if the first
            // changes xMax from 10 to 8, the second sees 8.
            if (m_ZoomAxisModifyDelegate != null)
            {
                m_ZoomAxisModifyDelegate(ref xMin, ref xMax, ref yMin, ref yMax, ref y2Min, ref y2Max, ref isOK);
                return;
            }
        }

        public void Repaint(int deviceContext, int left, int top, int width, int height)
        {
            if (m_RepaintDelegate != null)
            {
                m_RepaintDelegate(deviceContext, left, top, width, height);
                return;
            }
        }

        public void Resize(int width, int height)
        {
            if (m_ResizeDelegate != null)
            {
                m_ResizeDelegate(width, height);
                return;
            }
        }

        /// <summary>
        /// rotation, elevation and isOK come back to the control, so the handler can clamp the 3D
        /// view or refuse it.
        /// </summary>
        public void View3DModify(ref int rotation, ref int elevation, ref bool isOK)
        {
            if (m_View3DModifyDelegate != null)
            {
                m_View3DModifyDelegate(ref rotation, ref elevation, ref isOK);
                return;
            }
        }

        /// <summary>
        /// isReset is passed by value, but the rectangle and isOK are by ref, letting the handler
        /// adjust or reject the new plot area.
        /// </summary>
        public void PlotAreaModify(bool isReset, ref int left, ref int right, ref int top, ref int bottom, ref bool isOK)
        {
            if (m_PlotAreaModifyDelegate != null)
            {
                m_PlotAreaModifyDelegate(isReset, ref left, ref right, ref top, ref bottom, ref isOK);
                return;
            }
        }

        /// <summary>
        /// The caller gets back whatever value the handler leaves in isOK; with no handler it stays
        /// as passed.
        /// </summary>
        public void ModifyStart(ref bool isOK)
        {
            if (m_ModifyStartDelegate != null)
            {
                m_ModifyStartDelegate(ref isOK);
                return;
            }
        }

        public void ModifyEnd()
        {
            if (m_ModifyEndDelegate != null)
            {
                m_ModifyEndDelegate();
                return;
            }
        }

        /// <summary>
        /// An exception thrown by the handler is not caught here, so it propagates to whoever
        /// raised the event.
        /// </summary>
        public void MouseUp(short button, short shift, int x, int y)
        {
            if (m_MouseUpDelegate != null)
            {
                m_MouseUpDelegate(button, shift, x, y);
                return;
            }
        }

        public void MouseMove(short button, short shift, int x, int y)
        {
            if (m_MouseMoveDelegate != null)
            {
                m_MouseMoveDelegate(button, shift, x, y);
                return;
            }
        }

        public void MouseDown(short button, short shift, int x, int y)
        {
            if (m_MouseDownDelegate != null)
            {
                m_MouseDownDelegate(button, shift, x, y);
                return;
            }
        }

        /// <summary>
        /// keyCode is by ref and shift is by value, so a handler can replace the key code the
        /// caller sees but not the shift state.
        /// </summary>
        public void KeyUp(ref short keyCode, short shift)
        {
            if (m_KeyUpDelegate != null)
            {
                m_KeyUpDelegate(ref keyCode, shift);
                return;
            }
        }

        public void KeyPress(ref short keyAscii)
        {
            if (m_KeyPressDelegate != null)
            {
                m_KeyPressDelegate(ref keyAscii);
                return;
            }
        }

        public void KeyDown(ref short keyCode, short shift)
        {
            if (m_KeyDownDelegate != null)
            {
                m_KeyDownDelegate(ref keyCode, shift);
                return;
            }
        }

        /// <summary>
        /// Only description and cancelDisplay are by ref, so they are the handler's only way to
        /// answer the error; the other five arguments are read-only to it.
        /// </summary>
        public void Error(short number, ref string description, int scode, string source, string helpFile, int helpContext, ref bool cancelDisplay)
        {
            if (m_ErrorDelegate != null)
            {
                m_ErrorDelegate(number, ref description, scode, source, helpFile, helpContext, ref cancelDisplay);
                return;
            }
        }

        public void DblClick()
        {
            if (m_DblClickDelegate != null)
            {
                m_DblClickDelegate();
                return;
            }
        }

        /// <summary>
        /// Click, DblClick and ModifyEnd carry no data in either direction and only run the handler
        /// if one is set.
        /// </summary>
        public void Click()
        {
            if (m_ClickDelegate != null)
            {
                m_ClickDelegate();
                return;
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink. Every event is ignored until
        /// a delegate is assigned.
        /// </summary>
        internal _DChart2DEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_ZoomAxisModifyDelegate = null;
            m_RepaintDelegate = null;
            m_ResizeDelegate = null;
            m_View3DModifyDelegate = null;
            m_PlotAreaModifyDelegate = null;
            m_ModifyStartDelegate = null;
            m_ModifyEndDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_KeyUpDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyDownDelegate = null;
            m_ErrorDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
        }
    }
}
