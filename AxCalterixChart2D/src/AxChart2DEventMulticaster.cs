/*
 * Receives each callback of the chart's event interface and forwards it to the owning AxChart2D.
 * It packs the arguments into an event object and calls the matching RaiseOn method, with the
 * parent as sender. For callbacks with ref parameters, the values are read back from the event
 * object after the raise returns, so a handler can change them (for example narrow a zoom range or
 * set isOK to false) and the caller sees the change. Callbacks with only by-value parameters pass
 * data one way. The parent reference is the only state and is set once, at construction.
 */
using System;

namespace AxCalterixChart2D
{
  public class AxChart2DEventMulticaster : CalterixChart2D._DChart2DEvents
  {
    /// <summary>
    /// Owner whose RaiseOn methods receive every callback; a null here makes each callback throw
    /// when it forwards.
    /// </summary>
    AxChart2D parent;
    public AxChart2DEventMulticaster(AxChart2D parent)
    {
      this.parent = parent;
    }

    public virtual void ZoomAxisModify(ref double xAxisMin, ref double xAxisMax, ref double yAxisMin, ref double yAxisMax, ref double  y2AxisMin, ref double y2AxisMax, ref bool isOK) 
    {
      _DChart2DEvents_ZoomAxisModifyEvent e = new _DChart2DEvents_ZoomAxisModifyEvent(xAxisMin, xAxisMax, yAxisMin, yAxisMax, y2AxisMin, y2AxisMax, isOK);
      parent.RaiseOnZoomAxisModify(parent, e);
      // Copy-back must follow the raise: if a handler sets e.xAxisMin from 0 to 10, the caller's
      // xAxisMin becomes 10.
      xAxisMin = e.xAxisMin;
      xAxisMax = e.xAxisMax;
      yAxisMin = e.yAxisMin;
      yAxisMax = e.yAxisMax;
      y2AxisMin = e.y2AxisMin;
      y2AxisMax = e.y2AxisMax;
      isOK = e.isOK;
    }

    public virtual void Repaint(int hdc, int left, int top, int width, int height) 
    {
      _DChart2DEvents_RepaintEvent e = new _DChart2DEvents_RepaintEvent(hdc, left, top, width, height);
      // Nothing is copied back, so edits a handler makes to e never reach the caller.
      parent.RaiseOnRepaint(parent, e);
    }
    
    public virtual void Resize(int width, int height) 
    {
      _DChart2DEvents_ResizeEvent e = new _DChart2DEvents_ResizeEvent(width, height);
      parent.RaiseOnResizeEvent(parent, e);
    }
    
    public virtual void View3DModify(ref int rotation, ref int elevation, ref bool isOK) 
    {
      _DChart2DEvents_View3DModifyEvent e = new _DChart2DEvents_View3DModifyEvent(rotation, elevation, isOK);
      parent.RaiseOnView3DModify(parent, e);      
      // Rotation, elevation and isOK return to the caller the same way as the zoom values.
      rotation = e.rotation;
      elevation = e.elevation;
      isOK = e.isOK;
    }
    
    public virtual void PlotAreaModify(bool isReset, ref int left, ref int right, ref int top, ref int bottom, ref bool isOK) 
    {
      // isReset is passed in by value and is not written back, unlike the four edges and isOK.
      _DChart2DEvents_PlotAreaModifyEvent e = new _DChart2DEvents_PlotAreaModifyEvent(isReset, left, right, top, bottom, isOK);
      parent.RaiseOnPlotAreaModify(parent, e);
      left = e.left;
      right = e.right;
      top = e.top;
      bottom = e.bottom;
      isOK = e.isOK;
    }

    public virtual void ModifyStart(ref bool isOK) 
    {
      _DChart2DEvents_ModifyStartEvent e = new _DChart2DEvents_ModifyStartEvent(isOK);
      parent.RaiseOnModifyStart(parent, e);
      // A handler that clears e.isOK hands false back through the ref parameter.
      isOK = e.isOK;
    }
    
    public virtual void ModifyEnd() 
    {
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnModifyEnd(parent, e);
    }
    
    public virtual void MouseUp(short button, short shift, int x, int y) 
    {
      _DChart2DEvents_MouseUpEvent e = new _DChart2DEvents_MouseUpEvent(button, shift, x, y);
      parent.RaiseOnMouseUpEvent(parent, e);
    }
    
    public virtual void MouseMove(short button, short shift, int x, int y) 
    {
      _DChart2DEvents_MouseMoveEvent e = new _DChart2DEvents_MouseMoveEvent(button, shift, x, y);
      parent.RaiseOnMouseMoveEvent(parent, e);    
    }
    
    public virtual void MouseDown(short button, short shift, int x, int y) 
    {
      _DChart2DEvents_MouseDownEvent e = new _DChart2DEvents_MouseDownEvent( button, shift, x, y);
      parent.RaiseOnMouseDownEvent(parent, e);   
    }
    
    public virtual void KeyUp(ref short keyCode, short shift) 
    {
      _DChart2DEvents_KeyUpEvent e = new _DChart2DEvents_KeyUpEvent(keyCode, shift);
      parent.RaiseOnKeyUpEvent(parent, e);  
      // Only keyCode is written back; shift is by value, so a handler's change to it stays in e.
      keyCode = e.keyCode;
    }
    
    public virtual void KeyPress(ref short keyAscii) 
    {
      _DChart2DEvents_KeyPressEvent e = new _DChart2DEvents_KeyPressEvent(keyAscii);
      parent.RaiseOnKeyPressEvent(parent, e);
      keyAscii = e.keyAscii;
    }
    
    public virtual void KeyDown(ref short keyCode, short shift) 
    {
      _DChart2DEvents_KeyDownEvent e = new _DChart2DEvents_KeyDownEvent(keyCode, shift);
      parent.RaiseOnKeyDownEvent(parent, e); 
      keyCode = e.keyCode;
    }
    
    public virtual void Error(short number, ref string description, int scode, string source, string helpFile, int helpContext, ref bool cancelDisplay) 
    {
      _DChart2DEvents_ErrorEvent e = new _DChart2DEvents_ErrorEvent(number, description, scode, source, helpFile, helpContext, cancelDisplay);
      parent.RaiseOnError(parent, e);
      // Only description and cancelDisplay return; number, scode, source, helpFile and helpContext
      // go one way.
      description = e.description;
      cancelDisplay = e.cancelDisplay;
    }

    public virtual void DblClick() 
    {
      // Callbacks with no data raise a plain EventArgs.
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
