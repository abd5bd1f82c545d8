/*
 * Wraps the 3D chart control, and the runtime forwards each extern member to the COM object.
 * TypeLibType 0x26 combines FCanCreate, FLicensed and FControl. ComSourceInterfaces makes
 * _DChart3DEvents the event source, so handlers attached through _DChart3DEvents_Event receive its
 * callbacks. ChartArea, ChartGroups and ActionMaps are get-only, so callers change the returned
 * objects in place.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(0x26), Guid("CA888F03-45F5-11CF-80B2-0020AF19EE14"), ComSourceInterfaces(typeof(_DChart3DEvents))]
    public class Chart3DClass : _DChart3D, Chart3D, _DChart3DEvents_Event
    {
        /// <summary>
        /// DispId -550 is the standard OLE DISPID_REFRESH, so a container's stock refresh request
        /// comes here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-550)]
        public virtual extern void Refresh();
        /// <summary>
        /// Load and Save return their outcome as a bool, which callers should check.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// XCoord and YCoord give the position the action applies at; for the mouse-event values,
        /// the result depends on the entries registered in ActionMaps.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)]
        public virtual extern void CallAction(ActionConstants Action, int XCoord, int YCoord);
        /// <summary>
        /// Hdc is an int, so a device-context handle must be converted to int first; Left, Top,
        /// Width and Height give the target rectangle.
        /// </summary>
        [DispId(0x12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);
        /// <summary>
        /// Takes the same format, scale and rectangle parameters as DrawToDC, but no device
        /// context.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13)]
        public virtual extern bool PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);
        [DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool CopyToClipboard(FormatConstants Format);
        [DispId(0x15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool DrawToFile([MarshalAs(UnmanagedType.BStr)] string FileName, FormatConstants Format);
        /// <summary>
        /// Element is a plain short, so the show call and IsChartEditorElementVisible must use the
        /// same code for an element.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16)]
        public virtual extern bool ShowChartEditorElement(short Element, bool Show);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        public virtual extern bool IsChartEditorElementVisible(short Element);
        [DispId(0x1a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
        /// <summary>
        /// Quality is a plain int that nothing checks on the managed side before it crosses to COM.
        /// </summary>
        [DispId(0x1b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SaveImageAsJpeg([MarshalAs(UnmanagedType.BStr)] string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1c)]
        public virtual extern bool SaveImageAsPng([MarshalAs(UnmanagedType.BStr)] string FileName, bool Interlace);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// The getter and the setter each cross to the COM object as a separate call.
        /// </summary>
        [DispId(6)]
        public virtual extern bool IsBatched { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Each read of these get-only properties is a call into COM, so store the result when it
        /// is used repeatedly.
        /// </summary>
        [DispId(8)]
        public virtual extern ChartArea ChartArea { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(9)]
        public virtual extern ChartGroupCollection ChartGroups { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(12)]
        public virtual extern ActionMapCollection ActionMaps { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
