/*
 * Implements the _DChart3DEvents interface by passing each event method on to a matching public
 * delegate field. Each method checks its own field, and when it is null the method returns without
 * doing anything, so an event with no subscriber is dropped. Arguments marked ref go straight
 * through to the handler, so any change a handler makes is what the caller sees afterwards. The
 * int cookie field is kept with the delegates, but no method here reads it.
 */
using System.Runtime.InteropServices;
namespace CybeTix
{
    /// <summary>
    /// With ClassInterfaceType.None no class interface is generated for COM, so COM clients reach
    /// the object only through the interfaces it implements, here _DChart3DEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DChart3DEvents_SinkHelper : _DChart3DEvents
    {
        /// <summary>
        /// There is one delegate field per interface method. Assigning or replacing a field takes
        /// effect on the next event, with no other registration step in this class.
        /// </summary>
        public _DChart3DEvents_RepaintEventHandler m_RepaintDelegate;

        public _DChart3DEvents_ResizeEventHandler m_ResizeDelegate;

        public _DChart3DEvents_ViewportModifyEventHandler m_ViewportModifyDelegate;

        public _DChart3DEvents_View3DModifyEventHandler m_View3DModifyDelegate;

        public _DChart3DEvents_ModifyStartEventHandler m_ModifyStartDelegate;

        public _DChart3DEvents_ModifyEndEventHandler m_ModifyEndDelegate;

        public _DChart3DEvents_MouseUpEventHandler m_MouseUpDelegate;

        public _DChart3DEvents_MouseMoveEventHandler m_MouseMoveDelegate;

        public _DChart3DEvents_MouseDownEventHandler m_MouseDownDelegate;

        public _DChart3DEvents_KeyUpEventHandler m_KeyUpDelegate;

        public _DChart3DEvents_KeyPressEventHandler m_KeyPressDelegate;

        public _DChart3DEvents_KeyDownEventHandler m_KeyDownDelegate;

        public _DChart3DEvents_ErrorEventHandler m_ErrorDelegate;

        public _DChart3DEvents_DblClickEventHandler m_DblClickDelegate;

        public _DChart3DEvents_ClickEventHandler m_ClickDelegate;

        /// <summary>
        /// The constructor sets this to 0, and no method in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The arguments are passed on unchanged, and a null m_RepaintDelegate makes the call do
        /// nothing.
        /// </summary>
        public void Repaint(int hdc, int left, int top, int width, int height)
        {
            if (m_RepaintDelegate != null)
            {
                m_RepaintDelegate(hdc, left, top, width, height);
            }
        }

        public void Resize(int width, int height)
        {
            if (m_ResizeDelegate != null)
            {
                m_ResizeDelegate(width, height);
            }
        }

        /// <summary>
        /// The values are passed by ref, so a handler can change the scale factor and shifts or clear
        /// isOK, and the new values flow back to the control.
        /// </summary>
        public void ViewportModify(ref double scaleFactor, ref double horizontalShift, ref double verticalShift, ref bool isOK)
        {
            if (m_ViewportModifyDelegate != null)
            {
                m_ViewportModifyDelegate(ref scaleFactor, ref horizontalShift, ref verticalShift, ref isOK);
            }
        }

        /// <summary>
        /// Same ref contract as ViewportModify: a handler can change the X, Y and Z rotations or
        /// clear isOK, and the control sees the result.
        /// </summary>
        public void View3DModify(ref double xRotation, ref double yRotation, ref double zRotation, ref bool isOK)
        {
            if (m_View3DModifyDelegate != null)
            {
                m_View3DModifyDelegate(ref xRotation, ref yRotation, ref zRotation, ref isOK);
            }
        }

        /// <summary>
        /// Setting isOK in the handler reaches the control through ref; with no handler it keeps
        /// the value passed in.
        /// </summary>
        public void ModifyStart(ref bool isOK)
        {
            if (m_ModifyStartDelegate != null)
            {
                m_ModifyStartDelegate(ref isOK);
            }
        }

        public void ModifyEnd()
        {
            if (m_ModifyEndDelegate != null)
            {
                m_ModifyEndDelegate();
            }
        }

        public void MouseUp(short button, short shift, int x, int y)
        {
            if (m_MouseUpDelegate != null)
            {
                m_MouseUpDelegate(button, shift, x, y);
            }
        }

        public void MouseMove(short button, short shift, int x, int y)
        {
            if (m_MouseMoveDelegate != null)
            {
                m_MouseMoveDelegate(button, shift, x, y);
            }
        }

        public void MouseDown(short button, short shift, int x, int y)
        {
            if (m_MouseDownDelegate != null)
            {
                m_MouseDownDelegate(button, shift, x, y);
            }
        }

        /// <summary>
        /// keyCode is passed by ref, so if a handler sets it, for example to 0, the caller reads
        /// that new value after this returns. shift is passed by value, so changes to it are not
        /// returned.
        /// </summary>
        public void KeyUp(ref short keyCode, short shift)
        {
            if (m_KeyUpDelegate != null)
            {
                m_KeyUpDelegate(ref keyCode, shift);
            }
        }

        /// <summary>
        /// As with KeyUp, a handler can overwrite keyAscii and the new value reaches the caller.
        /// </summary>
        public void KeyPress(ref short keyAscii)
        {
            if (m_KeyPressDelegate != null)
            {
                m_KeyPressDelegate(ref keyAscii);
            }
        }

        public void KeyDown(ref short keyCode, short shift)
        {
            if (m_KeyDownDelegate != null)
            {
                m_KeyDownDelegate(ref keyCode, shift);
            }
        }

        /// <summary>
        /// Only description and cancelDisplay are passed by ref, so a handler can rewrite the
        /// message or set cancelDisplay. With no handler, both keep the values the caller passed
        /// in.
        /// </summary>
        public void Error(short number, ref string description, int scode, string source, string helpFile, int helpContext, ref bool cancelDisplay)
        {
            if (m_ErrorDelegate != null)
            {
                m_ErrorDelegate(number, ref description, scode, source, helpFile, helpContext, ref cancelDisplay);
            }
        }

        /// <summary>
        /// DblClick and Click carry no data, so the handler learns only that the event happened.
        /// </summary>
        public void DblClick()
        {
            if (m_DblClickDelegate != null)
            {
                m_DblClickDelegate();
            }
        }

        public void Click()
        {
            if (m_ClickDelegate != null)
            {
                m_ClickDelegate();
            }
        }

        /// <summary>
        /// Being internal, this constructor can only be called from within this assembly. Every
        /// delegate starts null, so every event is ignored until its field is assigned.
        /// </summary>
        internal _DChart3DEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_RepaintDelegate = null;
            m_ResizeDelegate = null;
            m_ViewportModifyDelegate = null;
            m_View3DModifyDelegate = null;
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
