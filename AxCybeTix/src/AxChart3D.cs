/*
 * Wraps an ActiveX 3D chart control in a Windows Forms AxHost so it can sit on a form and be
 * driven from .NET code. The constructor hands the control's CLSID to AxHost, which later calls
 * AttachInterfaces to fetch the control's interface into ocx, and CreateSink and DetachSink to
 * connect and disconnect an event multicaster. Every method and property forwards to ocx after a
 * null check, so none of them can be used before the control is created; until then they throw
 * InvalidActiveXStateException. Events flow from the control through the multicaster into the
 * internal RaiseOn methods, which invoke the delegate fields filled by the synchronized add and
 * remove accessors. The argument classes at the end carry each event's data in public fields.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CybeTix;

namespace AxCybeTix
{
    /// <summary>
    /// DefaultEvent makes the Windows Forms designer wire ModifyEnd when the control is
    /// double-clicked on a form. The Clsid attribute and the string passed to the base constructor
    /// name the same COM class, so a change to one must be made to the other.
    /// </summary>
    [DefaultEvent("ModifyEnd")]
    [Clsid("{ca888f03-45f5-11cf-80b2-0020af19ee14}")]
    [DesignTimeVisible(true)]
    public class AxChart3D : AxHost
    {
        // Null until AttachInterfaces runs; every member checks it first.
        private _DChart3D ocx = null;
        /// <summary>
        /// Created in CreateSink with this wrapper as its target; stays null if that creation
        /// throws.
        /// </summary>
        private AxChart3DEventMulticaster eventMulticaster = null;
        /// <summary>
        /// The live connection between the control's _DChart3DEvents source and the multicaster;
        /// DetachSink disconnects it.
        /// </summary>
        private ConnectionPointCookie cookie = null;
        /// <summary>
        /// Backing delegate for Repaint; null while no handler is attached, which is the case
        /// RaiseOnRepaint checks for.
        /// </summary>
        private _DChart3DEvents_RepaintEventHandler RepaintEvent = null;
        /// <summary>
        /// Backs ResizeEvent; the doubled suffix follows the naming rule described above the
        /// events.
        /// </summary>
        private _DChart3DEvents_ResizeEventHandler ResizeEventEvent = null;
        private _DChart3DEvents_ViewportModifyEventHandler ViewportModifyEvent = null;
        private _DChart3DEvents_View3DModifyEventHandler View3DModifyEvent = null;
        private _DChart3DEvents_ModifyStartEventHandler ModifyStartEvent = null;
        /// <summary>
        /// ModifyEnd carries no data, so it uses the plain EventHandler and its raiser receives
        /// EventArgs.
        /// </summary>
        private EventHandler ModifyEndEvent = null;
        private _DChart3DEvents_MouseUpEventHandler MouseUpEventEvent = null;
        private _DChart3DEvents_MouseMoveEventHandler MouseMoveEventEvent = null;
        private _DChart3DEvents_MouseDownEventHandler MouseDownEventEvent = null;
        private _DChart3DEvents_KeyUpEventHandler KeyUpEventEvent = null;
        private _DChart3DEvents_KeyPressEventHandler KeyPressEventEvent = null;
        private _DChart3DEvents_KeyDownEventHandler KeyDownEventEvent = null;
        private _DChart3DEvents_ErrorEventHandler ErrorEvent = null;
        /// <summary>
        /// DblClick keeps its plain name and plain EventHandler; only ClickEvent below needed the
        /// suffix.
        /// </summary>
        private EventHandler DblClickEvent = null;
        private EventHandler ClickEventEvent = null;

        /// <summary>
        /// The CLSID is passed without braces; AxHost uses it to create the ActiveX control when
        /// the handle is created.
        /// </summary>
        public AxChart3D()
            : base("ca888f03-45f5-11cf-80b2-0020af19ee14")
        {
            // Registers AboutBox with AxHost so AxHost's about-box command reaches the control
            // through the same null-checked path.
            SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// Each method below follows one pattern: throw InvalidActiveXStateException naming the
        /// member and MethodInvoke if ocx is null, otherwise forward the arguments unchanged and
        /// return the control's result.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);

            ocx.AboutBox();
        }

        /// <summary>
        /// The bool comes straight from the control; what false means is decided there, not here.
        /// </summary>
        public virtual bool SaveImageAsPng(string fileName, bool interlace)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("SaveImageAsPng", ActiveXInvokeKind.MethodInvoke);

            return ocx.SaveImageAsPng(fileName, interlace);
        }

        /// <summary>
        /// quality and the flags are passed through without any range check in this wrapper.
        /// </summary>
        public virtual bool SaveImageAsJpeg(string fileName, int quality, bool grayScale, bool optimizeCompression, bool progressiveJpeg)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("SaveImageAsJpeg", ActiveXInvokeKind.MethodInvoke);

            return ocx.SaveImageAsJpeg(fileName, quality, grayScale, optimizeCompression, progressiveJpeg);
        }

        /// <summary>
        /// urlName is forwarded as given; an empty or null string reaches the control unchanged.
        /// </summary>
        public virtual bool LoadURL(string urlName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("LoadURL", ActiveXInvokeKind.MethodInvoke);

            return ocx.LoadURL(urlName);
        }

        /// <summary>
        /// element is a short code defined by the control; no mapping or validation happens here.
        /// </summary>
        public virtual bool IsChartEditorElementVisible(short element)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("IsChartEditorElementVisible", ActiveXInvokeKind.MethodInvoke);

            return ocx.IsChartEditorElementVisible(element);
        }

        /// <summary>
        /// Returns the control's result for showing or hiding the given editor element.
        /// </summary>
        public virtual bool ShowChartEditorElement(short element, bool show)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("ShowChartEditorElement", ActiveXInvokeKind.MethodInvoke);

            return ocx.ShowChartEditorElement(element, show);
        }

        /// <summary>
        /// format is one of the control's FormatConstants values and picks the output format of the
        /// file.
        /// </summary>
        public virtual bool DrawToFile(string fileName, FormatConstants format)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("DrawToFile", ActiveXInvokeKind.MethodInvoke);

            return ocx.DrawToFile(fileName, format);
        }

        /// <summary>
        /// Uses the same FormatConstants as DrawToFile to choose what is placed on the clipboard.
        /// </summary>
        public virtual bool CopyToClipboard(FormatConstants format)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CopyToClipboard", ActiveXInvokeKind.MethodInvoke);

            return ocx.CopyToClipboard(format);
        }

        /// <summary>
        /// left, top, width and height are forwarded unchanged; their unit and how scale applies to
        /// them belong to the control.
        /// </summary>
        public virtual bool PrintChart(FormatConstants format, ScaleConstants scale, int left, int top, int width, int height)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("PrintChart", ActiveXInvokeKind.MethodInvoke);

            return ocx.PrintChart(format, scale, left, top, width, height);
        }

        /// <summary>
        /// hdc is a 32-bit int, so a device-context handle must be narrowed to int before the call;
        /// the rectangle is forwarded unchanged.
        /// </summary>
        public virtual bool DrawToDC(int hdc, FormatConstants format, ScaleConstants scale, int left, int top, int width, int height)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("DrawToDC", ActiveXInvokeKind.MethodInvoke);

            return ocx.DrawToDC(hdc, format, scale, left, top, width, height);
        }

        /// <summary>
        /// Runs one ActionConstants action as if it happened at xCoord, yCoord; returns nothing, so
        /// failure shows only through exceptions or the Error event.
        /// </summary>
        public virtual void CallAction(ActionConstants action, int xCoord, int yCoord)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CallAction", ActiveXInvokeKind.MethodInvoke);

            ocx.CallAction(action, xCoord, yCoord);
        }

        /// <summary>
        /// Writes the chart to fileName and returns the control's success flag.
        /// </summary>
        public virtual bool Save(string fileName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("Save", ActiveXInvokeKind.MethodInvoke);

            return ocx.Save(fileName);
        }

        /// <summary>
        /// Reads a chart from fileName into the control and returns its success flag.
        /// </summary>
        public virtual bool Load(string fileName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("Load", ActiveXInvokeKind.MethodInvoke);

            return ocx.Load(fileName);
        }

        // Named CtlRefresh so that it does not hide Control.Refresh.
        public virtual void CtlRefresh()
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CtlRefresh", ActiveXInvokeKind.MethodInvoke);

            // Calls the control's own Refresh, not the inherited Control.Refresh.
            ocx.Refresh();
        }

        /// <summary>
        /// Hidden keeps the designer from writing this property into generated code, where reading
        /// it before ocx exists would throw. DispId 6 matches the control's dispatch id.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual bool IsBatched
        {
            get
            {
                // Property getters use PropertyGet and setters PropertySet in the exception, so
                // the message tells which access failed.
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsBatched", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.IsBatched;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsBatched", AxHost.ActiveXInvokeKind.PropertySet);

                // The value is handed to the control immediately; this wrapper keeps no copy.
                ocx.IsBatched = value;
            }
        }
        /// <summary>
        /// Read-only; Browsable(false) hides it from the property grid, whose reads would otherwise
        /// throw while ocx is null.
        /// </summary>
        [DispId(8)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ChartArea ChartArea
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartArea", AxHost.ActiveXInvokeKind.PropertyGet);

                // Returns whatever object the control gives; changes made through it are handled
                // by the control.
                return ocx.ChartArea;
            }
        }
        /// <summary>
        /// Read-only access to the control's chart groups, hidden from the property grid and from
        /// designer serialization.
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
        /// <summary>
        /// Read-only access to the control's action maps, with the same designer attributes as
        /// ChartGroups.
        /// </summary>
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

        // Events whose name Control already has (Click, KeyDown, KeyPress, KeyUp, MouseDown,
        // MouseMove, MouseUp, Resize) carry an "Event" suffix; their fields gain a second one.
        public event _DChart3DEvents_RepaintEventHandler Repaint
        {
            // Synchronized locks on this instance, so two threads adding or removing handlers at
            // once cannot lose an update to the field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Combine with a null field yields value itself; attaching the same handler twice
                // makes it run twice per event.
                RepaintEvent = (_DChart3DEvents_RepaintEventHandler)Delegate.Combine(this.RepaintEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Remove drops the last matching entry; removing a handler never attached leaves
                // the field as it was, and removing the only one sets it back to null.
                RepaintEvent = (_DChart3DEvents_RepaintEventHandler)Delegate.Remove(this.RepaintEvent, value);
            }
        }
        /// <summary>
        /// Every event below repeats the Repaint pattern with its own delegate type and backing
        /// field.
        /// </summary>
        public event _DChart3DEvents_ResizeEventHandler ResizeEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ResizeEventEvent = (_DChart3DEvents_ResizeEventHandler)Delegate.Combine(this.ResizeEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ResizeEventEvent = (_DChart3DEvents_ResizeEventHandler)Delegate.Remove(this.ResizeEventEvent, value);
            }
        }
        /// <summary>
        /// Handlers receive the proposed scale and shifts in _DChart3DEvents_ViewportModifyEvent.
        /// </summary>
        public event _DChart3DEvents_ViewportModifyEventHandler ViewportModify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ViewportModifyEvent = (_DChart3DEvents_ViewportModifyEventHandler)Delegate.Combine(this.ViewportModifyEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ViewportModifyEvent = (_DChart3DEvents_ViewportModifyEventHandler)Delegate.Remove(this.ViewportModifyEvent, value);
            }
        }
        /// <summary>
        /// Handlers receive the proposed rotations in _DChart3DEvents_View3DModifyEvent.
        /// </summary>
        public event _DChart3DEvents_View3DModifyEventHandler View3DModify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                View3DModifyEvent = (_DChart3DEvents_View3DModifyEventHandler)Delegate.Combine(this.View3DModifyEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                View3DModifyEvent = (_DChart3DEvents_View3DModifyEventHandler)Delegate.Remove(this.View3DModifyEvent, value);
            }
        }
        /// <summary>
        /// Handlers receive an isOK flag in _DChart3DEvents_ModifyStartEvent.
        /// </summary>
        public event _DChart3DEvents_ModifyStartEventHandler ModifyStart
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ModifyStartEvent = (_DChart3DEvents_ModifyStartEventHandler)Delegate.Combine(this.ModifyStartEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ModifyStartEvent = (_DChart3DEvents_ModifyStartEventHandler)Delegate.Remove(this.ModifyStartEvent, value);
            }
        }
        /// <summary>
        /// The default event named in the class attribute; its handlers get EventArgs, not a custom
        /// argument class.
        /// </summary>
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
        /// Suffixed because Control already has MouseUp; the data arrives as
        /// _DChart3DEvents_MouseUpEvent.
        /// </summary>
        public event _DChart3DEvents_MouseUpEventHandler MouseUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                MouseUpEventEvent = (_DChart3DEvents_MouseUpEventHandler)Delegate.Combine(this.MouseUpEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                MouseUpEventEvent = (_DChart3DEvents_MouseUpEventHandler)Delegate.Remove(this.MouseUpEventEvent, value);
            }
        }
        public event _DChart3DEvents_MouseMoveEventHandler MouseMoveEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                MouseMoveEventEvent = (_DChart3DEvents_MouseMoveEventHandler)Delegate.Combine(this.MouseMoveEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                MouseMoveEventEvent = (_DChart3DEvents_MouseMoveEventHandler)Delegate.Remove(this.MouseMoveEventEvent, value);
            }
        }
        public event _DChart3DEvents_MouseDownEventHandler MouseDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                MouseDownEventEvent = (_DChart3DEvents_MouseDownEventHandler)Delegate.Combine(this.MouseDownEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                MouseDownEventEvent = (_DChart3DEvents_MouseDownEventHandler)Delegate.Remove(this.MouseDownEventEvent, value);
            }
        }
        public event _DChart3DEvents_KeyUpEventHandler KeyUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                KeyUpEventEvent = (_DChart3DEvents_KeyUpEventHandler)Delegate.Combine(this.KeyUpEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                KeyUpEventEvent = (_DChart3DEvents_KeyUpEventHandler)Delegate.Remove(this.KeyUpEventEvent, value);
            }
        }
        public event _DChart3DEvents_KeyPressEventHandler KeyPressEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                KeyPressEventEvent = (_DChart3DEvents_KeyPressEventHandler)Delegate.Combine(this.KeyPressEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                KeyPressEventEvent = (_DChart3DEvents_KeyPressEventHandler)Delegate.Remove(this.KeyPressEventEvent, value);
            }
        }
        public event _DChart3DEvents_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                KeyDownEventEvent = (_DChart3DEvents_KeyDownEventHandler)Delegate.Combine(this.KeyDownEventEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                KeyDownEventEvent = (_DChart3DEvents_KeyDownEventHandler)Delegate.Remove(this.KeyDownEventEvent, value);
            }
        }
        /// <summary>
        /// Error keeps its plain name because Control has no event called Error.
        /// </summary>
        public event _DChart3DEvents_ErrorEventHandler Error
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ErrorEvent = (_DChart3DEvents_ErrorEventHandler)Delegate.Combine(this.ErrorEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ErrorEvent = (_DChart3DEvents_ErrorEventHandler)Delegate.Remove(this.ErrorEvent, value);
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
        /// Suffixed because Control already has Click; attaching to Control.Click does not
        /// subscribe here.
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

        // Connects the multicaster to the control's event source. A failure is dropped: the
        // events then never fire and the cookie stays null.
        protected override void CreateSink()
        {
            try
            {
                // The multicaster must exist before the cookie, since it is the sink object the
                // cookie registers.
                this.eventMulticaster = new AxChart3DEventMulticaster(this);
                // Uses ocx as the event source and _DChart3DEvents as the interface, so it relies
                // on ocx having been set by AttachInterfaces.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(_DChart3DEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // Any exception here is swallowed, including the one thrown when cookie is null
                // because CreateSink did not finish.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        // If the cast fails, ocx stays null and later calls throw InvalidActiveXStateException.
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the underlying ActiveX object; casting it to _DChart3D gives
                // every wrapper member its typed access.
                this.ocx = (_DChart3D)base.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        // Called by the multicaster when the control fires the event.
        internal void RaiseOnRepaint(object sender, _DChart3DEvents_RepaintEvent e)
        {
            // With no handler attached the event is dropped; otherwise every attached handler
            // runs, in order of attachment, on the thread the multicaster calls from.
            if (this.RepaintEvent != null)
                this.RepaintEvent(sender, e);
        }

        /// <summary>
        /// Same dispatch as RaiseOnRepaint for the resize notification.
        /// </summary>
        internal void RaiseOnResizeEvent(object sender, _DChart3DEvents_ResizeEvent e)
        {
            if (this.ResizeEventEvent != null)
                this.ResizeEventEvent(sender, e);
        }

        /// <summary>
        /// Handlers can change the fields of e during this call.
        /// </summary>
        internal void RaiseOnViewportModify(object sender, _DChart3DEvents_ViewportModifyEvent e)
        {
            if (this.ViewportModifyEvent != null)
                this.ViewportModifyEvent(sender, e);
        }

        /// <summary>
        /// Handlers can change the rotations or isOK in e during this call.
        /// </summary>
        internal void RaiseOnView3DModify(object sender, _DChart3DEvents_View3DModifyEvent e)
        {
            if (this.View3DModifyEvent != null)
                this.View3DModifyEvent(sender, e);
        }

        /// <summary>
        /// Handlers can change isOK in e during this call.
        /// </summary>
        internal void RaiseOnModifyStart(object sender, _DChart3DEvents_ModifyStartEvent e)
        {
            if (this.ModifyStartEvent != null)
                this.ModifyStartEvent(sender, e);
        }

        /// <summary>
        /// Receives plain EventArgs, matching ModifyEnd's EventHandler type.
        /// </summary>
        internal void RaiseOnModifyEnd(object sender, EventArgs e)
        {
            if (this.ModifyEndEvent != null)
                this.ModifyEndEvent(sender, e);
        }

        /// <summary>
        /// The mouse raisers pass the control's argument object straight through to each handler.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _DChart3DEvents_MouseUpEvent e)
        {
            if (this.MouseUpEventEvent != null)
                this.MouseUpEventEvent(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(object sender, _DChart3DEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEventEvent != null)
                this.MouseMoveEventEvent(sender, e);
        }

        internal void RaiseOnMouseDownEvent(object sender, _DChart3DEvents_MouseDownEvent e)
        {
            if (this.MouseDownEventEvent != null)
                this.MouseDownEventEvent(sender, e);
        }

        /// <summary>
        /// The key raisers pass the control's argument object straight through to each handler.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, _DChart3DEvents_KeyUpEvent e)
        {
            if (this.KeyUpEventEvent != null)
                this.KeyUpEventEvent(sender, e);
        }

        internal void RaiseOnKeyPressEvent(object sender, _DChart3DEvents_KeyPressEvent e)
        {
            if (this.KeyPressEventEvent != null)
                this.KeyPressEventEvent(sender, e);
        }

        internal void RaiseOnKeyDownEvent(object sender, _DChart3DEvents_KeyDownEvent e)
        {
            if (this.KeyDownEventEvent != null)
                this.KeyDownEventEvent(sender, e);
        }

        /// <summary>
        /// Handlers see and may edit the same e instance, so a later handler sees an earlier one's
        /// changes.
        /// </summary>
        internal void RaiseOnError(object sender, _DChart3DEvents_ErrorEvent e)
        {
            if (this.ErrorEvent != null)
                this.ErrorEvent(sender, e);
        }

        /// <summary>
        /// DblClick and ClickEvent raisers take EventArgs, as their events carry no data.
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

    // Only description and cancelDisplay go back to the control.
    public class _DChart3DEvents_ErrorEvent
    {
        /// <summary>
        /// The number, scode, source, helpFile and helpContext fields describe the error for
        /// reading.
        /// </summary>
        public short number;
        public string description;
        public int scode;
        public string source;
        public string helpFile;
        public int helpContext;
        public bool cancelDisplay;

        /// <summary>
        /// Copies each argument into the field of the same name with no checks; null strings stay
        /// null.
        /// </summary>
        public _DChart3DEvents_ErrorEvent(short number, string description, int scode, string source, string helpFile, int helpContext, bool cancelDisplay)
        {
            this.number = number;
            this.description = description;
            this.scode = scode;
            this.source = source;
            this.helpFile = helpFile;
            this.helpContext = helpContext;
            this.cancelDisplay = cancelDisplay;
        }
    }
    /// <summary>
    /// keyCode and shift arrive as shorts exactly as the control supplies them.
    /// </summary>
    public class _DChart3DEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DChart3DEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    /// <summary>
    /// keyAscii is a single short character code.
    /// </summary>
    public class _DChart3DEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DChart3DEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    /// <summary>
    /// Same layout as the KeyDown arguments.
    /// </summary>
    public class _DChart3DEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DChart3DEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    // button and shift are VB-style bit flags; x and y are pixels in the control.
    public class _DChart3DEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        /// <summary>
        /// Copies the control's values without conversion; x and y are ints while button and shift
        /// are shorts.
        /// </summary>
        public _DChart3DEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    /// <summary>
    /// Same layout as the MouseDown arguments.
    /// </summary>
    public class _DChart3DEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DChart3DEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    /// <summary>
    /// Same layout as the MouseDown arguments.
    /// </summary>
    public class _DChart3DEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DChart3DEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    // isOK is writable by handlers.
    public class _DChart3DEvents_ModifyStartEvent
    {
        /// <summary>
        /// Starts with the value the control supplied when raising ModifyStart.
        /// </summary>
        public bool isOK;

        public _DChart3DEvents_ModifyStartEvent(bool isOK)
        {
            this.isOK = isOK;
        }
    }
    // The proposed rotations; handlers may change them or clear isOK.
    public class _DChart3DEvents_View3DModifyEvent
    {
        public double xRotation;
        public double yRotation;
        public double zRotation;
        public bool isOK;

        /// <summary>
        /// Stores the rotations and flag exactly as given; no range or unit conversion happens
        /// here.
        /// </summary>
        public _DChart3DEvents_View3DModifyEvent(double xRotation, double yRotation, double zRotation, bool isOK)
        {
            this.xRotation = xRotation;
            this.yRotation = yRotation;
            this.zRotation = zRotation;
            this.isOK = isOK;
        }
    }
    // The proposed scale and shifts; handlers may change them or clear isOK.
    public class _DChart3DEvents_ViewportModifyEvent
    {
        public double scaleFactor;
        public double horizontalShift;
        public double verticalShift;
        public bool isOK;

        /// <summary>
        /// Stores the scale and shifts exactly as given; a zero or negative scaleFactor is not
        /// rejected here.
        /// </summary>
        public _DChart3DEvents_ViewportModifyEvent(double scaleFactor, double horizontalShift, double verticalShift, bool isOK)
        {
            this.scaleFactor = scaleFactor;
            this.horizontalShift = horizontalShift;
            this.verticalShift = verticalShift;
            this.isOK = isOK;
        }
    }
    /// <summary>
    /// The new size reported with ResizeEvent.
    /// </summary>
    public class _DChart3DEvents_ResizeEvent
    {
        public int width;
        public int height;

        public _DChart3DEvents_ResizeEvent(int width, int height)
        {
            this.width = width;
            this.height = height;
        }
    }
    public class _DChart3DEvents_RepaintEvent
    {
        /// <summary>
        /// hdc and the rectangle fields are stored as the control supplied them when raising
        /// Repaint.
        /// </summary>
        public int hdc;
        public int left;
        public int top;
        public int width;
        public int height;

        public _DChart3DEvents_RepaintEvent(int hdc, int left, int top, int width, int height)
        {
            this.hdc = hdc;
            this.left = left;
            this.top = top;
            this.width = width;
            this.height = height;
        }
    }
}
