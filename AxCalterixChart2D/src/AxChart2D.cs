/*
 * Wraps a chart ActiveX control as a Windows Forms control by deriving from AxHost. When AxHost
 * creates the COM object, AttachInterfaces stores it in the ocx field as _DChart2D. Every method
 * and property then forwards to that reference after checking that it is set, and throws
 * InvalidActiveXStateException when it is not. CreateSink connects an AxChart2DEventMulticaster to
 * the control's _DChart2DEvents connection point. The internal RaiseOn methods pass each
 * notification to a delegate field, and the public events add handlers to those fields and remove
 * them under a lock. The small classes at the end carry each event's arguments as public fields.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalterixChart2D;

namespace AxCalterixChart2D
{
    /// <summary>
    /// DefaultEvent makes the designer create a ModifyEnd handler when the control is
    /// double-clicked. The Clsid attribute holds the same class ID string that the constructor
    /// passes to AxHost.
    /// </summary>
    [DefaultEvent("ModifyEnd")]
    [Clsid("{92d71e93-25a8-11cf-a640-9986b64d9618}")]
    [DesignTimeVisible(true)]
    public class AxChart2D : AxHost
    {
        /// <summary>
        /// Typed reference to the hosted COM object. It is null until AttachInterfaces succeeds,
        /// and every forwarding member below tests it first.
        /// </summary>
        private _DChart2D ocx = null;
        /// <summary>
        /// Sink object registered with the connection point in CreateSink. It is built with a
        /// reference to this wrapper.
        /// </summary>
        private AxChart2DEventMulticaster eventMulticaster = null;
        /// <summary>
        /// Handle to the event connection made in CreateSink, which DetachSink uses to disconnect.
        /// It stays null if connecting threw.
        /// </summary>
        private ConnectionPointCookie cookie = null;
        /// <summary>
        /// Backing delegates for the public events, one per event. Each stays null while no handler
        /// is subscribed, and the RaiseOn methods test for that before invoking.
        /// </summary>
        private _DChart2DEvents_ZoomAxisModifyEventHandler ZoomAxisModifyEvent = null;
        private _DChart2DEvents_RepaintEventHandler RepaintEvent = null;
        /// <summary>
        /// The doubled suffix follows the public event name ResizeEvent, because a plain Resize
        /// name would hide the Resize event inherited from Control.
        /// </summary>
        private _DChart2DEvents_ResizeEventHandler ResizeEventEvent = null;
        private _DChart2DEvents_View3DModifyEventHandler View3DModifyEvent = null;
        private _DChart2DEvents_PlotAreaModifyEventHandler PlotAreaModifyEvent = null;
        private _DChart2DEvents_ModifyStartEventHandler ModifyStartEvent = null;
        /// <summary>
        /// ModifyEnd, DblClick and ClickEvent use plain EventHandler, so their handlers get
        /// EventArgs with no chart data.
        /// </summary>
        private EventHandler ModifyEndEvent = null;
        private _DChart2DEvents_MouseUpEventHandler MouseUpEventEvent = null;
        private _DChart2DEvents_MouseMoveEventHandler MouseMoveEventEvent = null;
        private _DChart2DEvents_MouseDownEventHandler MouseDownEventEvent = null;
        private _DChart2DEvents_KeyUpEventHandler KeyUpEventEvent = null;
        private _DChart2DEvents_KeyPressEventHandler KeyPressEventEvent = null;
        private _DChart2DEvents_KeyDownEventHandler KeyDownEventEvent = null;
        private _DChart2DEvents_ErrorEventHandler ErrorEvent = null;
        private EventHandler DblClickEvent = null;
        private EventHandler ClickEventEvent = null;

        /// <summary>
        /// AxHost creates the COM object from the class ID string given to the base constructor.
        /// Registering the AboutBox delegate routes the host's about-box request to the method
        /// below.
        /// </summary>
        public AxChart2D()
            : base("92d71e93-25a8-11cf-a640-9986b64d9618")
        {
            SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// Like every member here, this throws InvalidActiveXStateException rather than
        /// NullReferenceException while the COM object is not attached. The exception names the
        /// member, so the caller can see which call failed.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);

            ocx.AboutBox();
        }

        /// <summary>
        /// Returns the control's own success flag. fileName and interlace are passed through
        /// unchanged, and no path check happens on the managed side.
        /// </summary>
        public virtual bool SaveImageAsPng(string fileName, bool interlace)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("SaveImageAsPng", ActiveXInvokeKind.MethodInvoke);

            return ocx.SaveImageAsPng(fileName, interlace);
        }

        /// <summary>
        /// quality and the three flags go straight to the control, and no range check on quality is
        /// made here.
        /// </summary>
        public virtual bool SaveImageAsJpeg(string fileName, int quality, bool grayScale, bool optimizeCompression, bool progressiveJpeg)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("SaveImageAsJpeg", ActiveXInvokeKind.MethodInvoke);

            return ocx.SaveImageAsJpeg(fileName, quality, grayScale, optimizeCompression, progressiveJpeg);
        }

        /// <summary>
        /// The URL string is forwarded as given, and the result is the control's bool.
        /// </summary>
        public virtual bool LoadURL(string urlName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("LoadURL", ActiveXInvokeKind.MethodInvoke);

            return ocx.LoadURL(urlName);
        }

        /// <summary>
        /// element is a short code whose meaning the control defines. This wrapper only checks that
        /// the control is attached.
        /// </summary>
        public virtual bool IsChartEditorElementVisible(short element)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("IsChartEditorElementVisible", ActiveXInvokeKind.MethodInvoke);

            return ocx.IsChartEditorElementVisible(element);
        }

        /// <summary>
        /// Takes the same kind of element code as IsChartEditorElementVisible and returns the
        /// control's bool unchanged.
        /// </summary>
        public virtual bool ShowChartEditorElement(short element, bool show)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("ShowChartEditorElement", ActiveXInvokeKind.MethodInvoke);

            return ocx.ShowChartEditorElement(element, show);
        }

        /// <summary>
        /// format is a FormatConstants value, the same enumeration that CopyToClipboard, PrintChart
        /// and DrawToDC take.
        /// </summary>
        public virtual bool DrawToFile(string fileName, FormatConstants format)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("DrawToFile", ActiveXInvokeKind.MethodInvoke);

            return ocx.DrawToFile(fileName, format);
        }

        public virtual bool CopyToClipboard(FormatConstants format)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CopyToClipboard", ActiveXInvokeKind.MethodInvoke);

            return ocx.CopyToClipboard(format);
        }

        /// <summary>
        /// scale and the left, top, width and height values are passed unchanged. The wrapper does
        /// no unit conversion, so the values must already be in the units the control expects.
        /// </summary>
        public virtual bool PrintChart(FormatConstants format, ScaleConstants scale, int left, int top, int width, int height)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("PrintChart", ActiveXInvokeKind.MethodInvoke);

            return ocx.PrintChart(format, scale, left, top, width, height);
        }

        /// <summary>
        /// hdc is a device-context handle passed as an int, along with the target rectangle. The
        /// wrapper neither creates nor releases it, so the caller keeps ownership.
        /// </summary>
        public virtual bool DrawToDC(int hdc, FormatConstants format, ScaleConstants scale, int left, int top, int width, int height)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("DrawToDC", ActiveXInvokeKind.MethodInvoke);

            return ocx.DrawToDC(hdc, format, scale, left, top, width, height);
        }

        /// <summary>
        /// Runs an ActionConstants action at the given coordinates. There is no return value, so no
        /// success flag comes back from this call.
        /// </summary>
        public virtual void CallAction(ActionConstants action, int xCoord, int yCoord)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CallAction", ActiveXInvokeKind.MethodInvoke);

            ocx.CallAction(action, xCoord, yCoord);
        }

        /// <summary>
        /// Save and Load pass fileName unchanged, and each reports its result only as the control's
        /// bool.
        /// </summary>
        public virtual bool Save(string fileName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("Save", ActiveXInvokeKind.MethodInvoke);

            return ocx.Save(fileName);
        }

        public virtual bool Load(string fileName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("Load", ActiveXInvokeKind.MethodInvoke);

            return ocx.Load(fileName);
        }

        /// <summary>
        /// Named CtlRefresh because Control already defines Refresh. It calls the COM object's
        /// Refresh, not the Windows Forms repaint.
        /// </summary>
        public virtual void CtlRefresh()
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CtlRefresh", ActiveXInvokeKind.MethodInvoke);

            ocx.Refresh();
        }

        /// <summary>
        /// Read-only getters like this one return the control's own sub-object. Hidden keeps the
        /// designer from writing it into generated code, and Browsable(false) keeps it out of the
        /// property grid, so it is changed through the returned object at run time.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(1)]
        public virtual Title Header
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Header", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.Header;
            }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(2)]
        public virtual Title Footer
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Footer", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.Footer;
            }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(3)]
        public virtual Legend Legend
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Legend", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.Legend;
            }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(4)]
        public virtual Border Border
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.Border;
            }
        }
        [DispId(5)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual Interior Interior
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Interior", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.Interior;
            }
        }
        /// <summary>
        /// Settable properties check ocx in both accessors and pass PropertyGet or PropertySet, so
        /// the exception tells which direction failed. With Hidden but no Browsable(false), this
        /// property shows in the property grid but is not written into designer code.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual bool IsBatched
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsBatched", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.IsBatched;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsBatched", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.IsBatched = value;
            }
        }
        /// <summary>
        /// This value is forwarded to the COM control and is separate from the DoubleBuffered
        /// property inherited from Control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual bool IsDoubleBuffered
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsDoubleBuffered", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.IsDoubleBuffered;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsDoubleBuffered", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.IsDoubleBuffered = value;
            }
        }
        [DispId(8)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ChartArea ChartArea
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartArea", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ChartArea;
            }
        }
        /// <summary>
        /// The collections are the control's objects. The wrapper keeps no copy, so each get asks
        /// the control again.
        /// </summary>
        [Browsable(false)]
        [DispId(9)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ChartGroupCollection ChartGroups
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartGroups", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ChartGroups;
            }
        }
        [Browsable(false)]
        [DispId(10)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ChartLabelCollection ChartLabels
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartLabels", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ChartLabels;
            }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual int ErrorOffset
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ErrorOffset", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ErrorOffset;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ErrorOffset", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.ErrorOffset = value;
            }
        }
        [Browsable(false)]
        [DispId(12)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ActionMapCollection ActionMaps
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ActionMaps", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ActionMaps;
            }
        }
        /// <summary>
        /// Forwards the control's window handle value as an int. It is separate from the Handle
        /// property inherited from Control, and the setter writes straight to the control.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-515)]
        [ComAliasName("System.Int32")]
        public virtual int hWnd
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.hWnd;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.hWnd = value;
            }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual bool AllowUserChanges
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("AllowUserChanges", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.AllowUserChanges;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("AllowUserChanges", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.AllowUserChanges = value;
            }
        }
        /// <summary>
        /// Setting this hands the IDataCursor object to the control as given, including null.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(21)]
        public virtual IDataCursor DataSource
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("DataSource", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.DataSource;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("DataSource", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.DataSource = value;
            }
        }
        /// <summary>
        /// Typed as object, so callers need late binding or a cast to use what the control returns.
        /// </summary>
        [DispId(24)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object ChartDispatch
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartDispatch", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ChartDispatch;
            }
        }
        /// <summary>
        /// DataPath is a plain string forwarded in both directions without checks.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(25)]
        public virtual string DataPath
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("DataPath", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.DataPath;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("DataPath", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.DataPath = value;
            }
        }

        /// <summary>
        /// Custom accessors store handlers in the private backing field. Synchronized locks on this
        /// instance, so concurrent add and remove calls cannot lose each other's updates.
        /// </summary>
        public event _DChart2DEvents_ZoomAxisModifyEventHandler ZoomAxisModify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine appends to the invocation list, so handlers run in subscription
                // order. Adding the same handler twice makes it run twice.
                ZoomAxisModifyEvent = (_DChart2DEvents_ZoomAxisModifyEventHandler)Delegate.Combine(this.ZoomAxisModifyEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Delegate.Remove drops the last matching occurrence. Removing a handler that was
                // never added leaves the field unchanged, and removing the only one sets the field
                // back to null.
                ZoomAxisModifyEvent = (_DChart2DEvents_ZoomAxisModifyEventHandler)Delegate.Remove(this.ZoomAxisModifyEvent, value);
            }
        }
        public event _DChart2DEvents_RepaintEventHandler Repaint
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                RepaintEvent = (_DChart2DEvents_RepaintEventHandler)Delegate.Combine(this.RepaintEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                RepaintEvent = (_DChart2DEvents_RepaintEventHandler)Delegate.Remove(this.RepaintEvent, value);
            }
        }
        /// <summary>
        /// Fed by RaiseOnResizeEvent with width and height. It is distinct from the inherited
        /// Control.Resize event, which this wrapper does not touch.
        /// </summary>
        public event _DChart2DEvents_ResizeEventHandler ResizeEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ResizeEventEvent = (_DChart2DEvents_ResizeEventHandler)Delegate.Combine(this.ResizeEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ResizeEventEvent = (_DChart2DEvents_ResizeEventHandler)Delegate.Remove(this.ResizeEventEvent, value);
            }
        }
        public event _DChart2DEvents_View3DModifyEventHandler View3DModify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                View3DModifyEvent = (_DChart2DEvents_View3DModifyEventHandler)Delegate.Combine(this.View3DModifyEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                View3DModifyEvent = (_DChart2DEvents_View3DModifyEventHandler)Delegate.Remove(this.View3DModifyEvent, value);
            }
        }
        public event _DChart2DEvents_PlotAreaModifyEventHandler PlotAreaModify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                PlotAreaModifyEvent = (_DChart2DEvents_PlotAreaModifyEventHandler)Delegate.Combine(this.PlotAreaModifyEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                PlotAreaModifyEvent = (_DChart2DEvents_PlotAreaModifyEventHandler)Delegate.Remove(this.PlotAreaModifyEvent, value);
            }
        }
        public event _DChart2DEvents_ModifyStartEventHandler ModifyStart
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ModifyStartEvent = (_DChart2DEvents_ModifyStartEventHandler)Delegate.Combine(this.ModifyStartEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ModifyStartEvent = (_DChart2DEvents_ModifyStartEventHandler)Delegate.Remove(this.ModifyStartEvent, value);
            }
        }
        public event EventHandler ModifyEnd
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ModifyEndEvent = (EventHandler)Delegate.Combine(this.ModifyEndEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ModifyEndEvent = (EventHandler)Delegate.Remove(this.ModifyEndEvent, value);
            }
        }
        /// <summary>
        /// The three mouse events carry raw short button and shift codes plus int coordinates in
        /// their own classes, not MouseEventArgs. They are separate from the MouseUp, MouseMove and
        /// MouseDown events on Control.
        /// </summary>
        public event _DChart2DEvents_MouseUpEventHandler MouseUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                MouseUpEventEvent = (_DChart2DEvents_MouseUpEventHandler)Delegate.Combine(this.MouseUpEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                MouseUpEventEvent = (_DChart2DEvents_MouseUpEventHandler)Delegate.Remove(this.MouseUpEventEvent, value);
            }
        }
        public event _DChart2DEvents_MouseMoveEventHandler MouseMoveEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                MouseMoveEventEvent = (_DChart2DEvents_MouseMoveEventHandler)Delegate.Combine(this.MouseMoveEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                MouseMoveEventEvent = (_DChart2DEvents_MouseMoveEventHandler)Delegate.Remove(this.MouseMoveEventEvent, value);
            }
        }
        public event _DChart2DEvents_MouseDownEventHandler MouseDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                MouseDownEventEvent = (_DChart2DEvents_MouseDownEventHandler)Delegate.Combine(this.MouseDownEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                MouseDownEventEvent = (_DChart2DEvents_MouseDownEventHandler)Delegate.Remove(this.MouseDownEventEvent, value);
            }
        }
        /// <summary>
        /// The key events use their own argument classes with short codes and stay separate from
        /// the KeyUp, KeyPress and KeyDown events on Control.
        /// </summary>
        public event _DChart2DEvents_KeyUpEventHandler KeyUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                KeyUpEventEvent = (_DChart2DEvents_KeyUpEventHandler)Delegate.Combine(this.KeyUpEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                KeyUpEventEvent = (_DChart2DEvents_KeyUpEventHandler)Delegate.Remove(this.KeyUpEventEvent, value);
            }
        }
        public event _DChart2DEvents_KeyPressEventHandler KeyPressEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                KeyPressEventEvent = (_DChart2DEvents_KeyPressEventHandler)Delegate.Combine(this.KeyPressEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                KeyPressEventEvent = (_DChart2DEvents_KeyPressEventHandler)Delegate.Remove(this.KeyPressEventEvent, value);
            }
        }
        public event _DChart2DEvents_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                KeyDownEventEvent = (_DChart2DEvents_KeyDownEventHandler)Delegate.Combine(this.KeyDownEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                KeyDownEventEvent = (_DChart2DEvents_KeyDownEventHandler)Delegate.Remove(this.KeyDownEventEvent, value);
            }
        }
        /// <summary>
        /// Named Error with no suffix, since Control has no event of that name to clash with.
        /// </summary>
        public event _DChart2DEvents_ErrorEventHandler Error
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ErrorEvent = (_DChart2DEvents_ErrorEventHandler)Delegate.Combine(this.ErrorEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ErrorEvent = (_DChart2DEvents_ErrorEventHandler)Delegate.Remove(this.ErrorEvent, value);
            }
        }
        public event EventHandler DblClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                DblClickEvent = (EventHandler)Delegate.Combine(this.DblClickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                DblClickEvent = (EventHandler)Delegate.Remove(this.DblClickEvent, value);
            }
        }
        /// <summary>
        /// Suffixed like the mouse and key events, because Click already exists on Control.
        /// </summary>
        public event EventHandler ClickEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ClickEventEvent = (EventHandler)Delegate.Combine(this.ClickEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ClickEventEvent = (EventHandler)Delegate.Remove(this.ClickEventEvent, value);
            }
        }

        /// <summary>
        /// Connects events and reads ocx, so it depends on AttachInterfaces having set that field
        /// first. The multicaster is registered as the sink for the _DChart2DEvents interface, and
        /// the returned cookie is kept for DetachSink. Any exception is swallowed. cookie then
        /// stays null and no chart event reaches the public handlers, while forwarded method calls
        /// still work.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxChart2DEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(_DChart2DEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Breaks the connection made in CreateSink. If CreateSink threw, cookie is null, so this
        /// call throws and the catch absorbs the exception, letting teardown continue.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Casts the object that AxHost created to _DChart2D. If the cast throws, the exception is
        /// swallowed and ocx stays null, so every forwarding member then throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (_DChart2D)base.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// The null test skips the call when no handler is subscribed. Otherwise every handler runs
        /// in order with the same sender and argument object, so a change one handler makes to e's
        /// public fields is seen by the next.
        /// </summary>
        internal void RaiseOnZoomAxisModify(object sender, _DChart2DEvents_ZoomAxisModifyEvent e)
        {
            if (this.ZoomAxisModifyEvent != null)
                this.ZoomAxisModifyEvent(sender, e);
        }

        /// <summary>
        /// Forwards the repaint arguments unchanged to RepaintEvent subscribers.
        /// </summary>
        internal void RaiseOnRepaint(object sender, _DChart2DEvents_RepaintEvent e)
        {
            if (this.RepaintEvent != null)
                this.RepaintEvent(sender, e);
        }

        /// <summary>
        /// Feeds the suffixed ResizeEvent, not Control.Resize.
        /// </summary>
        internal void RaiseOnResizeEvent(object sender, _DChart2DEvents_ResizeEvent e)
        {
            if (this.ResizeEventEvent != null)
                this.ResizeEventEvent(sender, e);
        }

        /// <summary>
        /// Same null test and pass-through as the other RaiseOn methods.
        /// </summary>
        internal void RaiseOnView3DModify(object sender, _DChart2DEvents_View3DModifyEvent e)
        {
            if (this.View3DModifyEvent != null)
                this.View3DModifyEvent(sender, e);
        }

        /// <summary>
        /// The PlotAreaModify handlers all share one argument object.
        /// </summary>
        internal void RaiseOnPlotAreaModify(object sender, _DChart2DEvents_PlotAreaModifyEvent e)
        {
            if (this.PlotAreaModifyEvent != null)
                this.PlotAreaModifyEvent(sender, e);
        }

        /// <summary>
        /// The ModifyStart handlers share the single argument object, so its isOK field holds
        /// whatever the last handler left in it.
        /// </summary>
        internal void RaiseOnModifyStart(object sender, _DChart2DEvents_ModifyStartEvent e)
        {
            if (this.ModifyStartEvent != null)
                this.ModifyStartEvent(sender, e);
        }

        /// <summary>
        /// sender and e are passed on as received, and the wrapper does not substitute itself as
        /// sender.
        /// </summary>
        internal void RaiseOnModifyEnd(object sender, EventArgs e)
        {
            if (this.ModifyEndEvent != null)
                this.ModifyEndEvent(sender, e);
        }

        /// <summary>
        /// The three mouse raisers forward button, shift and coordinates untouched.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _DChart2DEvents_MouseUpEvent e)
        {
            if (this.MouseUpEventEvent != null)
                this.MouseUpEventEvent(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(object sender, _DChart2DEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEventEvent != null)
                this.MouseMoveEventEvent(sender, e);
        }

        internal void RaiseOnMouseDownEvent(object sender, _DChart2DEvents_MouseDownEvent e)
        {
            if (this.MouseDownEventEvent != null)
                this.MouseDownEventEvent(sender, e);
        }

        /// <summary>
        /// The three key raisers follow the same pattern with their own argument classes.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, _DChart2DEvents_KeyUpEvent e)
        {
            if (this.KeyUpEventEvent != null)
                this.KeyUpEventEvent(sender, e);
        }

        internal void RaiseOnKeyPressEvent(object sender, _DChart2DEvents_KeyPressEvent e)
        {
            if (this.KeyPressEventEvent != null)
                this.KeyPressEventEvent(sender, e);
        }

        internal void RaiseOnKeyDownEvent(object sender, _DChart2DEvents_KeyDownEvent e)
        {
            if (this.KeyDownEventEvent != null)
                this.KeyDownEventEvent(sender, e);
        }

        /// <summary>
        /// Reaches only handlers added through the Error event.
        /// </summary>
        internal void RaiseOnError(object sender, _DChart2DEvents_ErrorEvent e)
        {
            if (this.ErrorEvent != null)
                this.ErrorEvent(sender, e);
        }

        /// <summary>
        /// DblClick and ClickEvent pass plain EventArgs through unchanged.
        /// </summary>
        internal void RaiseOnDblClick(object sender, EventArgs e)
        {
            if (this.DblClickEvent != null)
                this.DblClickEvent(sender, e);
        }

        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (this.ClickEventEvent != null)
                this.ClickEventEvent(sender, e);
        }
    }

    /// <summary>
    /// Carries the minimum and maximum for the x, y and second y axes plus isOK. Each value is
    /// stored as given, with no check that a minimum is below its maximum.
    /// </summary>
    public class _DChart2DEvents_ZoomAxisModifyEvent
    {
        public double xAxisMin;
        public double xAxisMax;
        public double yAxisMin;
        public double yAxisMax;
        public double y2AxisMin;
        public double y2AxisMax;
        /// <summary>
        /// Public and writable like every field in these argument classes.
        /// </summary>
        public bool isOK;

        public _DChart2DEvents_ZoomAxisModifyEvent(double xAxisMin, double xAxisMax, double yAxisMin, double yAxisMax, double y2AxisMin, double y2AxisMax, bool isOK)
        {
            this.xAxisMin = xAxisMin;
            this.xAxisMax = xAxisMax;
            this.yAxisMin = yAxisMin;
            this.yAxisMax = yAxisMax;
            this.y2AxisMin = y2AxisMin;
            this.y2AxisMax = y2AxisMax;
            this.isOK = isOK;
        }
    }
    /// <summary>
    /// hdc and the rectangle are ints, the same form DrawToDC takes, and they are stored without
    /// validation.
    /// </summary>
    public class _DChart2DEvents_RepaintEvent
    {
        public int hdc;
        public int left;
        public int top;
        public int width;
        public int height;

        public _DChart2DEvents_RepaintEvent(int hdc, int left, int top, int width, int height)
        {
            this.hdc = hdc;
            this.left = left;
            this.top = top;
            this.width = width;
            this.height = height;
        }
    }
    /// <summary>
    /// Holds only width and height, stored as given.
    /// </summary>
    public class _DChart2DEvents_ResizeEvent
    {
        public int width;
        public int height;

        public _DChart2DEvents_ResizeEvent(int width, int height)
        {
            this.width = width;
            this.height = height;
        }
    }
    /// <summary>
    /// rotation and elevation are stored as received, and no range limit or wrap-around is applied.
    /// </summary>
    public class _DChart2DEvents_View3DModifyEvent
    {
        public int rotation;
        public int elevation;
        public bool isOK;

        public _DChart2DEvents_View3DModifyEvent(int rotation, int elevation, bool isOK)
        {
            this.rotation = rotation;
            this.elevation = elevation;
            this.isOK = isOK;
        }
    }
    /// <summary>
    /// Edges come as left, right, top and bottom, unlike the left, top, width, height form of
    /// RepaintEvent and DrawToDC. Width is right minus left, so left 10 and right 110 give 100.
    /// </summary>
    public class _DChart2DEvents_PlotAreaModifyEvent
    {
        public bool isReset;
        public int left;
        public int right;
        public int top;
        public int bottom;
        public bool isOK;

        public _DChart2DEvents_PlotAreaModifyEvent(bool isReset, int left, int right, int top, int bottom, bool isOK)
        {
            this.isReset = isReset;
            this.left = left;
            this.right = right;
            this.top = top;
            this.bottom = bottom;
            this.isOK = isOK;
        }
    }
    /// <summary>
    /// Holds a single isOK flag, stored as given.
    /// </summary>
    public class _DChart2DEvents_ModifyStartEvent
    {
        public bool isOK;

        public _DChart2DEvents_ModifyStartEvent(bool isOK)
        {
            this.isOK = isOK;
        }
    }
    /// <summary>
    /// The three mouse argument classes share the same four fields in the same order. button and
    /// shift stay short codes, not MouseButtons or Keys values.
    /// </summary>
    public class _DChart2DEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DChart2DEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    public class _DChart2DEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DChart2DEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    public class _DChart2DEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DChart2DEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    /// <summary>
    /// keyCode and shift are short codes as received, not Keys values.
    /// </summary>
    public class _DChart2DEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DChart2DEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    /// <summary>
    /// Holds a single short character code, and no conversion to char happens here.
    /// </summary>
    public class _DChart2DEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DChart2DEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    /// <summary>
    /// Same layout as the KeyUp class: keyCode then shift, both short.
    /// </summary>
    public class _DChart2DEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DChart2DEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
