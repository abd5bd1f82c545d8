/*
 * Declares how .NET code receives the chart control's COM events. The IDispatch source interface
 * names each event by dispatch ID, and each event has a delegate with the same parameters. Because
 * calls arrive through IDispatch by DispId, each ID and parameter type must match what the control
 * sends, while the order of members does not matter. Several events pass arguments by reference,
 * so a handler can write values back through them, such as axis limits or an IsOK flag.
 */
namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceIsIDispatch routes each call through IDispatch::Invoke using the DispId on the
    /// member, so renaming a method is harmless but changing a DispId breaks delivery of that
    /// event.
    /// </summary>
    [ComImport, GuidAttribute("92D71E92-25A8-11CF-A640-9986B64D9618"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DChart2DEvents
    {
        /// <summary>
        /// DispIds -600 through -608 are the standard OLE stock event IDs for click, double-click,
        /// key, mouse and error events; the positive IDs below are the control's own events.
        /// </summary>
        [DispId(-600), PreserveSig]
        void Click();
        [DispId(-601), PreserveSig]
        void DblClick();
        /// <summary>
        /// Description and CancelDisplay are by reference, so a handler can replace the message
        /// text or set the flag and the new values go back to the caller; Scode is marshaled as an
        /// error code.
        /// </summary>
        [DispId(-608), PreserveSig]
        void Error(short Number, [MarshalAs(UnmanagedType.BStr)] ref string Description, [MarshalAs(UnmanagedType.Error)] int Scode, [MarshalAs(UnmanagedType.BStr)] string Source, [MarshalAs(UnmanagedType.BStr)] string HelpFile, int HelpContext, ref bool CancelDisplay);
        /// <summary>
        /// KeyCode here and KeyAscii in KeyPress are by reference, so a handler may replace the key
        /// value, while Shift is input only.
        /// </summary>
        [DispId(-602), PreserveSig]
        void KeyDown(ref short KeyCode, short Shift);
        [DispId(-603), PreserveSig]
        void KeyPress(ref short KeyAscii);
        [DispId(-604), PreserveSig]
        void KeyUp(ref short KeyCode, short Shift);
        /// <summary>
        /// The OLE_XPOS_PIXELS and OLE_YPOS_PIXELS aliases only label x and y as pixel coordinates;
        /// the values still travel as plain int.
        /// </summary>
        [DispId(-605), PreserveSig]
        void MouseDown(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
        [DispId(-606), PreserveSig]
        void MouseMove(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), PreserveSig]
        void MouseUp(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
        [DispId(1), PreserveSig]
        void ModifyEnd();
        [DispId(2), PreserveSig]
        void ModifyStart(ref bool IsOK);
        /// <summary>
        /// All four edges and IsOK are by reference, so a handler can adjust the proposed plot area
        /// in place; IsReset is input only.
        /// </summary>
        [DispId(3), PreserveSig]
        void PlotAreaModify(bool IsReset, ref int Left, ref int Right, ref int Top, ref int Bottom, ref bool IsOK);
        [DispId(4), PreserveSig]
        void View3DModify(ref int Rotation, ref int Elevation, ref bool IsOK);
        [DispId(5), PreserveSig]
        void Resize(int Width, int Height);
        /// <summary>
        /// Hdc arrives as a 32-bit int under the OLE_HANDLE alias and is a raw handle value, not a
        /// managed object.
        /// </summary>
        [PreserveSig, DispId(6)]
        void Repaint([ComAliasName("StdType.OLE_HANDLE")] int Hdc, int Left, int Top, int Width, int Height);
        /// <summary>
        /// X, Y and Y2 each get a min and max by reference, so a handler can rewrite the zoom range
        /// before returning.
        /// </summary>
        [PreserveSig, DispId(7)]
        void ZoomAxisModify(ref double XAxisMin, ref double XAxisMax, ref double YAxisMin, ref double YAxisMax, ref double Y2AxisMin, ref double Y2AxisMax, ref bool IsOK);
    }
    /// <summary>
    /// Non-COM-visible delegates whose parameter lists and marshaling must stay identical
    /// to the matching interface methods above.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DChart2DEvents_ClickEventHandler();
    [ComVisible(false)]
    public delegate void _DChart2DEvents_DblClickEventHandler();
    [ComVisible(false)]
    public delegate void _DChart2DEvents_ErrorEventHandler(short Number, [MarshalAs(UnmanagedType.BStr)] ref string Description, [MarshalAs(UnmanagedType.Error)] int Scode, [MarshalAs(UnmanagedType.BStr)] string Source, [MarshalAs(UnmanagedType.BStr)] string HelpFile, int HelpContext, ref bool CancelDisplay);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_KeyPressEventHandler(ref short KeyAscii);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_ModifyEndEventHandler();
    /// <summary>
    /// ModifyStart passes IsOK by reference, so a handler called through this delegate gives its
    /// answer by writing to IsOK.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DChart2DEvents_ModifyStartEventHandler(ref bool IsOK);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_PlotAreaModifyEventHandler(bool IsReset, ref int Left, ref int Right, ref int Top, ref int Bottom, ref bool IsOK);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_RepaintEventHandler([ComAliasName("StdType.OLE_HANDLE")] int Hdc, int Left, int Top, int Width, int Height);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_ResizeEventHandler(int Width, int Height);
    [ComVisible(false)]
    public delegate void _DChart2DEvents_View3DModifyEventHandler(ref int Rotation, ref int Elevation, ref bool IsOK);
    /// <summary>
    /// This delegate passes the six axis limits and IsOK in the same order as ZoomAxisModify, so
    /// swapping any pair would hand a handler the wrong limits without any error.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DChart2DEvents_ZoomAxisModifyEventHandler(ref double XAxisMin, ref double XAxisMax, ref double YAxisMin, ref double YAxisMax, ref double Y2AxisMin, ref double Y2AxisMax, ref bool IsOK);
}
