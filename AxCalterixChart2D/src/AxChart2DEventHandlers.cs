namespace AxCalterixChart2D
{
    /// <summary>
    /// The (sender, args) delegates of AxChart2D's events, in the form AxCybeTix's are written.
    /// Click, DblClick and ModifyEnd carry no data and use EventHandler instead.
    /// </summary>
    public delegate void _DChart2DEvents_ErrorEventHandler(object sender, _DChart2DEvents_ErrorEvent e);

    public delegate void _DChart2DEvents_KeyDownEventHandler(object sender, _DChart2DEvents_KeyDownEvent e);

    public delegate void _DChart2DEvents_KeyPressEventHandler(object sender, _DChart2DEvents_KeyPressEvent e);

    public delegate void _DChart2DEvents_KeyUpEventHandler(object sender, _DChart2DEvents_KeyUpEvent e);

    public delegate void _DChart2DEvents_ModifyStartEventHandler(object sender, _DChart2DEvents_ModifyStartEvent e);

    public delegate void _DChart2DEvents_MouseDownEventHandler(object sender, _DChart2DEvents_MouseDownEvent e);

    public delegate void _DChart2DEvents_MouseMoveEventHandler(object sender, _DChart2DEvents_MouseMoveEvent e);

    public delegate void _DChart2DEvents_MouseUpEventHandler(object sender, _DChart2DEvents_MouseUpEvent e);

    public delegate void _DChart2DEvents_PlotAreaModifyEventHandler(object sender, _DChart2DEvents_PlotAreaModifyEvent e);

    public delegate void _DChart2DEvents_RepaintEventHandler(object sender, _DChart2DEvents_RepaintEvent e);

    public delegate void _DChart2DEvents_ResizeEventHandler(object sender, _DChart2DEvents_ResizeEvent e);

    public delegate void _DChart2DEvents_View3DModifyEventHandler(object sender, _DChart2DEvents_View3DModifyEvent e);

    public delegate void _DChart2DEvents_ZoomAxisModifyEventHandler(object sender, _DChart2DEvents_ZoomAxisModifyEvent e);

    /// <summary>
    /// Arguments for Error. description and cancelDisplay are copied back to the chart after the
    /// handlers run; the other fields are for reading.
    /// </summary>
    public class _DChart2DEvents_ErrorEvent
    {
        public short number;
        public string description;
        public int scode;
        public string source;
        public string helpFile;
        public int helpContext;
        public bool cancelDisplay;

        public _DChart2DEvents_ErrorEvent(short number, string description, int scode, string source, string helpFile, int helpContext, bool cancelDisplay)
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
}
