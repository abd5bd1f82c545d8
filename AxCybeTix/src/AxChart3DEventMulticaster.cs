/*
 * Bridges the chart control's callbacks to the AxChart3D wrapper. Each callback packs its
 * arguments into an event object and passes that object to one of the parent's Raise methods, with
 * the parent as the sender. The parent, set at construction, is the only state the methods share.
 * Values are read back from the event object only after the Raise call returns, so that order must
 * hold.
 */
using System;

namespace AxCybeTix
{
  /// <summary>
  /// Receives the chart's events and raises each one on the parent as an event object. For every
  /// ref parameter, the value left in the event object after the handlers run is written back.
  /// </summary>
  public class AxChart3DEventMulticaster : CybeTix._DChart3DEvents
  {
    /// <summary>
    /// Every callback below raises through this wrapper, and it is assigned only in the
    /// constructor.
    /// </summary>
    AxChart3D parent;
    public AxChart3DEventMulticaster(AxChart3D parent)
    {
      // Nothing checks parent for null, so a null parent makes the first callback throw
      // NullReferenceException.
      this.parent = parent;
    }

    public virtual void Repaint(int hdc, int left, int top, int width, int height)
    {
      _DChart3DEvents_RepaintEvent e = new _DChart3DEvents_RepaintEvent(hdc, left, top, width, height);
      parent.RaiseOnRepaint(parent, e);
    }

    public virtual void Resize(int width, int height)
    {
      _DChart3DEvents_ResizeEvent e = new _DChart3DEvents_ResizeEvent(width, height);
      parent.RaiseOnResizeEvent(parent, e);
    }

    public virtual void ViewportModify(ref double scaleFactor, ref double horizontalShift, ref double verticalShift, ref bool isOK)
    {
      // The event starts from the chart's proposed scale and shifts, so handlers can see them and
      // adjust them. For example, if a handler changes e.scaleFactor from 2.0 to 1.5, the chart
      // gets 1.5 back through the ref parameter.
      _DChart3DEvents_ViewportModifyEvent e = new _DChart3DEvents_ViewportModifyEvent(scaleFactor, horizontalShift, verticalShift, isOK);
      parent.RaiseOnViewportModify(parent, e);
      // These copies must stay after the raise; moved above it, they would hand the chart its own
      // values unchanged.
      scaleFactor = e.scaleFactor;
      horizontalShift = e.horizontalShift;
      verticalShift = e.verticalShift;
      isOK = e.isOK;
    }

    public virtual void View3DModify(ref double xRotation, ref double yRotation, ref double zRotation, ref bool isOK)
    {
      _DChart3DEvents_View3DModifyEvent e = new _DChart3DEvents_View3DModifyEvent(xRotation, yRotation, zRotation, isOK);
      parent.RaiseOnView3DModify(parent, e);
      // The same copy-back as ViewportModify, for the three rotations and isOK.
      xRotation = e.xRotation;
      yRotation = e.yRotation;
      zRotation = e.zRotation;
      isOK = e.isOK;
    }

    public virtual void ModifyStart(ref bool isOK)
    {
      _DChart3DEvents_ModifyStartEvent e = new _DChart3DEvents_ModifyStartEvent(isOK);
      parent.RaiseOnModifyStart(parent, e);
      // isOK is the only argument here, so it is the one value handlers can send back.
      isOK = e.isOK;
    }

    public virtual void ModifyEnd()
    {
      // With no arguments to carry, a plain EventArgs is raised.
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnModifyEnd(parent, e);
    }

    public virtual void MouseUp(short button, short shift, int x, int y)
    {
      // None of the mouse parameters is ref, so nothing is copied back.
      _DChart3DEvents_MouseUpEvent e = new _DChart3DEvents_MouseUpEvent(button, shift, x, y);
      parent.RaiseOnMouseUpEvent(parent, e);
    }

    public virtual void MouseMove(short button, short shift, int x, int y)
    {
      _DChart3DEvents_MouseMoveEvent e = new _DChart3DEvents_MouseMoveEvent(button, shift, x, y);
      parent.RaiseOnMouseMoveEvent(parent, e);
    }

    public virtual void MouseDown(short button, short shift, int x, int y)
    {
      _DChart3DEvents_MouseDownEvent e = new _DChart3DEvents_MouseDownEvent(button, shift, x, y);
      parent.RaiseOnMouseDownEvent(parent, e);
    }

    public virtual void KeyUp(ref short keyCode, short shift)
    {
      _DChart3DEvents_KeyUpEvent e = new _DChart3DEvents_KeyUpEvent(keyCode, shift);
      parent.RaiseOnKeyUpEvent(parent, e);
      // shift is passed by value, so only keyCode returns; if a handler sets e.keyCode to 0, the
      // chart sees 0.
      keyCode = e.keyCode;
    }

    public virtual void KeyPress(ref short keyAscii)
    {
      _DChart3DEvents_KeyPressEvent e = new _DChart3DEvents_KeyPressEvent(keyAscii);
      parent.RaiseOnKeyPressEvent(parent, e);
      // A changed e.keyAscii replaces the character the chart reported.
      keyAscii = e.keyAscii;
    }

    public virtual void KeyDown(ref short keyCode, short shift)
    {
      _DChart3DEvents_KeyDownEvent e = new _DChart3DEvents_KeyDownEvent(keyCode, shift);
      parent.RaiseOnKeyDownEvent(parent, e);
      keyCode = e.keyCode;
    }

    public virtual void Error(short number, ref string description, int scode, string source, string helpFile, int helpContext, ref bool cancelDisplay)
    {
      // Only description and cancelDisplay are ref, so only those two go back.
      _DChart3DEvents_ErrorEvent e = new _DChart3DEvents_ErrorEvent(number, description, scode, source, helpFile, helpContext, cancelDisplay);
      parent.RaiseOnError(parent, e);
      description = e.description;
      cancelDisplay = e.cancelDisplay;
    }

    public virtual void DblClick()
    {
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnDblClick(parent, e);
    }

    public virtual void Click()
    {
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnClickEvent(parent, e);
    }
  }
}
