/*
 * Declares the IDispatch-based COM event interface of a 3D chart control, where each event is
 * found by its DISPID rather than by its vtable slot. It also declares one delegate type per
 * event, with the same parameter list and marshaling as the interface member of the matching name.
 * The ref parameters carry values both ways: whatever a handler writes is what the caller reads
 * back after the call.
 */
namespace CybeTix
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// Under InterfaceIsIDispatch, a call reaches the object through IDispatch::Invoke keyed by
    /// each member's DispId. The order of members therefore does not fix their identity, but
    /// changing a DispId or the GUID breaks the match with the COM side.
    /// </summary>
    [ComImport]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [GuidAttribute("3D931502-4601-11CF-80B2-0020AF19EE14")]
    public interface _DChart3DEvents
    {                
        /// <summary>
        /// The negative DispIds from -600 to -608 are the standard OLE stock-event identifiers
        /// (click, double click, key, mouse and error events). They must keep these exact values.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-600)]
        void Click();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-601)]
        void DblClick();
        
        /// <summary>
        /// This is the stock error event (-608). Description and CancelDisplay are passed by
        /// reference, so a handler can replace the text or set the flag, and the caller reads the
        /// new value back. Scode is marshaled as an HRESULT-style error code.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-608)]
        void Error(short Number, [MarshalAs(UnmanagedType.BStr)] ref string Description, [MarshalAsAttribute(UnmanagedType.Error)] int Scode, [MarshalAs(UnmanagedType.BStr)] string Source, [MarshalAs(UnmanagedType.BStr)] string HelpFile, int HelpContext, ref bool CancelDisplay);
        
        /// <summary>
        /// KeyCode is by reference, so a handler may overwrite it. For example, setting it to 0
        /// hands 0 back to the caller. Shift is read-only here.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-602)]
        void KeyDown(ref short KeyCode, short Shift);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-603)]
        void KeyPress(ref short KeyAscii);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-604)]
        void KeyUp(ref short KeyCode, short Shift);
        
        /// <summary>
        /// The x and y values are 32-bit integers that carry the OLE_XPOS_PIXELS and
        /// OLE_YPOS_PIXELS type aliases, marking them as pixel positions. The three mouse events
        /// share this exact signature.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-606)]
        void MouseMove(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-607)]
        void MouseUp(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// DispIds 1 to 6 are the control's own events, numbered separately from the stock range
        /// above.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(1)]
        void ModifyEnd();
        
        /// <summary>
        /// IsOK is a by-reference flag that the handler can set. The caller then sees the handler's
        /// value instead of the one it passed in.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(2)]
        void ModifyStart(ref bool IsOK);
        
        /// <summary>
        /// All three rotations and IsOK are by reference, so a handler can rewrite the proposed
        /// rotation values as well as the flag.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(3)]
        void View3DModify(ref double XRotation, ref double YRotation, ref double ZRotation, ref bool IsOK);
        
        /// <summary>
        /// Scale and both shifts are by reference, like the rotations in View3DModify, and can be
        /// rewritten by the handler before the caller reads them.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(4)]
        void ViewportModify(ref double ScaleFactor, ref double HorizontalShift, ref double VerticalShift, ref bool IsOK);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(5)]
        void Resize(int Width, int Height);
        
        /// <summary>
        /// Hdc is a 32-bit integer tagged with the OLE_HANDLE alias. Left, Top, Width and Height
        /// give the area as plain integers.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(6)]
        void Repaint([ComAliasName("StdType.OLE_HANDLE")] int Hdc, int Left, int Top, int Width, int Height);
    }
    
    /// <summary>
    /// ComVisible false keeps these delegates from
    /// being exported back to COM.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ClickEventHandler();

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_DblClickEventHandler();
    
    /// <summary>
    /// The marshaling attributes here copy those of Error exactly, including the by-reference
    /// Description and CancelDisplay, so the delegate's signature lines up with the interface
    /// member.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ErrorEventHandler(short Number, [MarshalAs(UnmanagedType.BStr)] ref string Description, [MarshalAs(UnmanagedType.Error)] int Scode, [MarshalAs(UnmanagedType.BStr)] string Source, [MarshalAs(UnmanagedType.BStr)] string HelpFile, int HelpContext, ref bool CancelDisplay);

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_KeyPressEventHandler(ref short KeyAscii);

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("StdType.OLE_XPOS_PIXELS")] int x, [ComAliasName("StdType.OLE_YPOS_PIXELS")] int y);
    
    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ModifyEndEventHandler();

    /// <summary>
    /// Keeps the by-reference IsOK of ModifyStart, so a handler bound through this delegate can
    /// still set the flag.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ModifyStartEventHandler(ref bool IsOK);
    
    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_View3DModifyEventHandler(ref double XRotation, ref double YRotation, ref double ZRotation, ref bool IsOK);

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ViewportModifyEventHandler(ref double ScaleFactor, ref double HorizontalShift, ref double VerticalShift, ref bool IsOK);

    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ResizeEventHandler(int Width, int Height);

    /// <summary>
    /// Mirrors Repaint, including the OLE_HANDLE alias on Hdc.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_RepaintEventHandler([ComAliasName("StdType.OLE_HANDLE")] int Hdc, int Left, int Top, int Width, int Height);
}
