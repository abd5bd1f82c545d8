/*
 * Declares one handler signature per chart event. Each takes the sending object and an argument
 * object whose type is named after the same event, so a subscriber receives that event's data as a
 * typed parameter.
 */
namespace AxCybeTix
{
    /// <summary>
    /// Every delegate here returns void, so a handler cannot pass a result back through its return
    /// value.
    /// </summary>
    public delegate void _DChart3DEvents_ErrorEventHandler(object sender, _DChart3DEvents_ErrorEvent e);

    public delegate void _DChart3DEvents_KeyDownEventHandler(object sender, _DChart3DEvents_KeyDownEvent e);

    public delegate void _DChart3DEvents_KeyPressEventHandler(object sender, _DChart3DEvents_KeyPressEvent e);

    public delegate void _DChart3DEvents_KeyUpEventHandler(object sender, _DChart3DEvents_KeyUpEvent e);

    public delegate void _DChart3DEvents_ModifyStartEventHandler(object sender, _DChart3DEvents_ModifyStartEvent e);

    public delegate void _DChart3DEvents_MouseDownEventHandler(object sender, _DChart3DEvents_MouseDownEvent e);

    public delegate void _DChart3DEvents_MouseMoveEventHandler(object sender, _DChart3DEvents_MouseMoveEvent e);

    public delegate void _DChart3DEvents_MouseUpEventHandler(object sender, _DChart3DEvents_MouseUpEvent e);

    public delegate void _DChart3DEvents_RepaintEventHandler(object sender, _DChart3DEvents_RepaintEvent e);

    public delegate void _DChart3DEvents_ResizeEventHandler(object sender, _DChart3DEvents_ResizeEvent e);

    public delegate void _DChart3DEvents_View3DModifyEventHandler(object sender, _DChart3DEvents_View3DModifyEvent e);

    /// <summary>
    /// These are distinct delegate types, so a variable of one cannot be assigned to another even
    /// where the signatures look alike.
    /// </summary>
    public delegate void _DChart3DEvents_ViewportModifyEventHandler(object sender, _DChart3DEvents_ViewportModifyEvent e);
}
