/*
 * Declares the managed view of a COM charting control: its dispatch interfaces, creatable coclass
 * wrappers, and the integer constant sets their calls use. Every interface is ComImport with
 * InterfaceIsIDispatch, so each call becomes an IDispatch invoke keyed by the member's DispId.
 * Strings travel as BSTRs, object arguments as VARIANTs, and returned objects come back as wrapped
 * interface pointers. Each Class type is a ComImport class with no class interface; the runtime
 * routes its extern members to the COM object created from that class's Guid. The enums carry the
 * control's numeric codes and cross the boundary as plain integers.
 */
namespace CalterixChart2D {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Dispatch interface for a collection of ValueLabel objects. Binding goes by DispId through
    /// IDispatch, so the number on each member has to match the control, not its name or
    /// declaration order. Here Add is DispId 3 and Remove is DispId 4.
    /// </summary>
    [Guid("D86FB46E-2743-11CF-A641-E996DF2C9318")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface IValueLabelCollection {
        
        /// <summary>
        /// DispId 0 makes this the default member, and TypeLibFunc FHidden keeps it out of
        /// browsers. Index travels as a VARIANT, so any boxed value the control accepts can be
        /// passed.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ValueLabel get__Item([In] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Sends the double and the BSTR text to the control and returns the ValueLabel interface
        /// pointer it hands back, wrapped for managed use.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ValueLabel Add(double Value, [MarshalAs(UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// Index is marshalled as a VARIANT exactly as in get__Item, so the boxed value's type is
        /// sent along with it.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Takes no arguments and is DispId 6 here and in ILabelCollection, even though Add and
        /// Remove swap DispIds between the two collections.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveAll();
    }
    
    /// <summary>
    /// Label counterpart of IValueLabelCollection with the same VARIANT-indexed default member, but
    /// Add takes text plus an optional insertion position instead of a numeric value.
    /// </summary>
    [Guid("D86FB46A-2743-11CF-A641-E996DF2C9318")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface ILabelCollection {
        
        /// <summary>
        /// Returns the Label interface pointer the control gives for Index, wrapped for managed
        /// use.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Label get__Item([In] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// In this interface DispId 3 is Remove, whereas in IValueLabelCollection DispId 3 is Add;
        /// copying attributes between the two would bind calls to the wrong member.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Before is marked Optional. When a C# caller omits it, the compiler passes Type.Missing,
        /// which reaches the control as a missing VARIANT rather than as null or zero.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Label Add([MarshalAs(UnmanagedType.BStr)] string Text, [Optional()] [MarshalAs(UnmanagedType.Struct)] object Before);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveAll();
    }
    
    /// <summary>
    /// Exposes only the hidden default indexer, so Marker items can be looked up by a VARIANT index
    /// through this interface but not added or removed.
    /// </summary>
    [Guid("05478A98-26E2-11CF-A641-E996DF2C9318")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface IMarkerCollection {
        
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Marker get__Item([In] [MarshalAs(UnmanagedType.Struct)] object Index);
    }
    
    /// <summary>
    /// Conversion and formatting calls of a time scale. DateTime arguments and results cross
    /// IDispatch as VARIANT dates.
    /// </summary>
    [Guid("FC2C9F1C-26A2-11CF-A641-E996DF2C9318")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface ITimeScale {
        
        /// <summary>
        /// Maps a double to a DateTime as the control computes it. DateToValue goes the other way,
        /// so a round trip returns to the start only as closely as the control and the VARIANT
        /// date's precision allow.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        DateTime ValueToDate(double Value);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double DateToValue(DateTime Date);
        
        /// <summary>
        /// Format is sent as a BSTR and read by the control, not by .NET formatting, so a .NET
        /// custom format string need not give the same output.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FormatDate(DateTime Date, [MarshalAs(UnmanagedType.BStr)] string Format);
    }
    
    /// <summary>
    /// Creatable coclass: new ValueLabelCollectionClass() asks COM to create the object registered
    /// under this Guid. The extern members below forward to it, each repeating the DispId of the
    /// matching IValueLabelCollection member, and the two must stay equal.
    /// </summary>
    [Guid("D86FB46F-2743-11CF-A641-E996DF2C9318")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class ValueLabelCollectionClass : IValueLabelCollection, ValueLabelCollection {
        
        /// <summary>
        /// The runtime supplies this body; the call goes to the COM object, and no managed code
        /// runs.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ValueLabel get__Item([In] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ValueLabel Add(double Value, [MarshalAs(UnmanagedType.BStr)] string Text);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
    
    /// <summary>
    /// Creatable coclass for ILabelCollection. Its extern members carry that interface's DispIds,
    /// including Remove at 3 and Add at 4.
    /// </summary>
    [Guid("D86FB46B-2743-11CF-A641-E996DF2C9318")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class LabelCollectionClass : ILabelCollection, LabelCollection {
        
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Label get__Item([In] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Before keeps its Optional marker here too, so callers holding the class type can also
        /// leave it out.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Label Add([MarshalAs(UnmanagedType.BStr)] string Text, [Optional()] [MarshalAs(UnmanagedType.Struct)] object Before);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
    
    /// <summary>
    /// Main dispatch interface of the chart control, covering rendering, persistence, export and
    /// editor calls plus the object-model properties. Methods and properties share one DispId
    /// space: properties use 1 to 13, 21, 24 and 25; methods use 14 to 20, 22, 23 and 26 to 28; and
    /// a few use standard negative ids. A new member needs an id not already taken.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("92D71E91-25A8-11CF-A640-9986B64D9618")]
    [ComImport()]
    public interface _DChart2D {
        
        /// <summary>
        /// DispId -550 is the standard OLE refresh id, so a container invoking the stock Refresh
        /// method reaches this member.
        /// </summary>
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Refresh();
        
        /// <summary>
        /// Reports success only through the bool result; a caller that ignores it cannot tell
        /// whether the file was read. Save and the export methods below follow the same pattern.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CallAction(ActionConstants Action, int XCoord, int YCoord);
        
        /// <summary>
        /// Hdc is a device-context handle typed as a 32-bit int. Format and Scale are sent as the
        /// integer values of their enums, where Scale runs from oc2dScaleNone (1) to oc2dScaleToMax
        /// (5).
        /// </summary>
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);
        
        /// <summary>
        /// Takes the same Format, Scale and Left/Top/Width/Height arguments as DrawToDC but no
        /// device context.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);
        
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CopyToClipboard(FormatConstants Format);
        
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool DrawToFile([MarshalAs(UnmanagedType.BStr)] string FileName, FormatConstants Format);
        
        /// <summary>
        /// Element is a 16-bit short, so codes above 32767 cannot be passed.
        /// IsChartEditorElementVisible takes the same code.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ShowChartEditorElement(short Element, bool Show);
        
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool IsChartEditorElementVisible(short Element);
        
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
        
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveImageAsJpeg([MarshalAs(UnmanagedType.BStr)] string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg);
        
        [DispId(28)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveImageAsPng([MarshalAs(UnmanagedType.BStr)] string FileName, bool Interlace);
        
        /// <summary>
        /// DispId -552 is the standard OLE about-box id that containers use for an About command.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();

        /// <summary>
        /// The properties AxChart2D wraps, with the DispIds the wrapper gives them.
        /// </summary>
        [DispId(1)]
        Title Header { [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Has the same Title type as Header; only the DispId (2 here, 1 for Header) decides which
        /// object the control returns.
        /// </summary>
        [DispId(2)]
        Title Footer { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(3)]
        Legend Legend { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(4)]
        Border Border { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(5)]
        Interior Interior { [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Read-write: the getter is a property get and the setter a property put, both on DispId
        /// 6.
        /// </summary>
        [DispId(6)]
        bool IsBatched { get; set; }

        [DispId(7)]
        bool IsDoubleBuffered { get; set; }

        [DispId(8)]
        ChartArea ChartArea { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(9)]
        ChartGroupCollection ChartGroups { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(10)]
        ChartLabelCollection ChartLabels { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(11)]
        int ErrorOffset { get; set; }

        [DispId(12)]
        ActionMapCollection ActionMaps { [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// DispId -515 is the standard OLE window-handle id; the handle is typed as int.
        /// </summary>
        [DispId(-515)]
        int hWnd { get; set; }

        [DispId(13)]
        bool AllowUserChanges { get; set; }

        /// <summary>
        /// The setter passes an IDataCursor interface pointer to the control, and the getter wraps
        /// the pointer the control returns.
        /// </summary>
        [DispId(21)]
        IDataCursor DataSource { [return: MarshalAs(UnmanagedType.Interface)] get; [param: MarshalAs(UnmanagedType.Interface)] set; }

        /// <summary>
        /// Returned as a raw IDispatch inside an object, so its members are reached late-bound, for
        /// example through dynamic or reflection, rather than through a declared interface.
        /// </summary>
        [DispId(24)]
        object ChartDispatch { [return: MarshalAs(UnmanagedType.IDispatch)] get; }

        [DispId(25)]
        string DataPath { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
    }
    
    /// <summary>
    /// Integer-indexed list of strings. Unlike the VARIANT-indexed collections above, every index
    /// here is a plain int and the items are BSTR strings rather than objects.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("86E43510-1D29-11D0-B3FB-0020AFD59EF6")]
    [ComImport()]
    public interface IStringCollection {
        
        /// <summary>
        /// Both this and set__Item use DispId 0, making them the get and put forms of one default
        /// member, so their ids must stay the same.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get__Item(int Index);
        
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void set__Item(int Index, [MarshalAs(UnmanagedType.BStr)] string p1);
        
        /// <summary>
        /// Removes by int position only; this interface has no VARIANT-indexed form.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove(int Index);
        
        /// <summary>
        /// Returns nothing, so unlike ILabelCollection.Add the caller gets no handle to the new
        /// item. An omitted BeforeIndex is sent as a missing VARIANT.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Add([MarshalAs(UnmanagedType.BStr)] string String, [Optional()] [MarshalAs(UnmanagedType.Struct)] object BeforeIndex);
    }
    
    /// <summary>
    /// Creatable coclass whose three extern members forward to ITimeScale's DispIds 5, 6 and 7.
    /// </summary>
    [Guid("FC2C9F1D-26A2-11CF-A641-E996DF2C9318")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class TimeScaleClass : ITimeScale, TimeScale {
        
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern DateTime ValueToDate(double Value);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double DateToValue(DateTime Date);
        
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string FormatDate(DateTime Date, [MarshalAs(UnmanagedType.BStr)] string Format);
    }
    
    /// <summary>
    /// Creatable coclass with only the indexer, matching IMarkerCollection.
    /// </summary>
    [Guid("05478A99-26E2-11CF-A641-E996DF2C9318")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class MarkerCollectionClass : IMarkerCollection, MarkerCollection {
        
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Marker get__Item([In] [MarshalAs(UnmanagedType.Struct)] object Index);
    }
    
    /// <summary>
    /// Creatable coclass whose get and set members both keep DispId 0, as in IStringCollection.
    /// </summary>
    [Guid("86E43511-1D29-11D0-B3FB-0020AFD59EF6")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class StringCollectionClass : IStringCollection, StringCollection {
        
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get__Item(int Index);
        
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void set__Item(int Index, [MarshalAs(UnmanagedType.BStr)] string p1);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove(int Index);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add([MarshalAs(UnmanagedType.BStr)] string String, [Optional()] [MarshalAs(UnmanagedType.Struct)] object BeforeIndex);
    }
    
    /// <summary>
    /// Values run 1 through 7 and are sent as integers. default(ImageLayoutConstants) is 0, which
    /// names no member, so set a field explicitly before passing it.
    /// </summary>
    public enum ImageLayoutConstants {
        
        oc2dImageCentered = 1,
        
        oc2dImageTiled = 2,
        
        oc2dImageFitted = 3,
        
        oc2dImageStretched = 4,
        
        oc2dImageStretchedToWidth = 5,
        
        oc2dImageStretchedToHeight = 6,
        
        oc2dImageCropFitted = 7,
    }
    
    public enum LinePatternConstants {
        
        oc2dLineNone = 1,
        
        oc2dLineSolid = 2,
        
        oc2dLineLongDash = 3,
        
        oc2dLineDotted = 4,
        
        oc2dLineShortDash = 5,
        
        oc2dLineLongShortLongDash = 6,
        
        oc2dLineDashDot = 7,
    }
    
    /// <summary>
    /// DataCoord (2) is declared before DataIndex (1). Only the numbers reach the control, so
    /// reordering these lines is harmless but changing a value is not.
    /// </summary>
    public enum MarkerMethodConstants {
        
        oc2dMarkerDataCoord = 2,
        
        oc2dMarkerDataIndex = 1,
    }
    
    /// <summary>
    /// Starts at 0, so an unset field holds oc2dNumPrecision rather than an undefined code.
    /// </summary>
    public enum NumMethodConstants {
        
        oc2dNumPrecision = 0,
        
        oc2dNumRound = 1,
    }
    
    /// <summary>
    /// The six members spell out every ordering of value, sign and currency (3 × 2 × 1 = 6); for
    /// example, oc2docsvSignCurrencyValue is 4.
    /// </summary>
    public enum OrderCurrencySignValueConstants {
        
        oc2docsvValueSignCurrency = 1,
        
        oc2docsvSignValueCurrency = 2,
        
        oc2docsvValueCurrencySign = 3,
        
        oc2docsvSignCurrencyValue = 4,
        
        oc2docsvCurrencyValueSign = 5,
        
        oc2docsvCurrencySignValue = 6,
    }
    
    /// <summary>
    /// Uses the same six orderings and numbering as the currency set, with percent in place of
    /// currency, so each code lines up: 3 is ValueCurrencySign there and ValuePercentSign here.
    /// </summary>
    public enum OrderPercentSignValueConstants {
        
        oc2dopsvValueSignPercent = 1,
        
        oc2dopsvSignValuePercent = 2,
        
        oc2dopsvValuePercentSign = 3,
        
        oc2dopsvSignPercentValue = 4,
        
        oc2dopsvPercentValueSign = 5,
        
        oc2dopsvPercentSignValue = 6,
    }
    
    /// <summary>
    /// Its 1 (value then sign) and 2 (sign then value) match the first two codes of the currency
    /// and percent sets.
    /// </summary>
    public enum OrderSignValueConstants {
        
        oc2dosvValueSign = 1,
        
        oc2dosvSignValue = 2,
    }
    
    public enum OrientationConstants {
        
        oc2dOrientVertical = 1,
        
        oc2dOrientHorizontal = 2,
    }
    
    /// <summary>
    /// oc2dOriginAuto is 0, so it is also the value of an uninitialised field.
    /// </summary>
    public enum OriginPlacementConstants {
        
        oc2dOriginAuto = 0,
        
        oc2dOriginZero = 1,
        
        oc2dOriginMinimum = 2,
        
        oc2dOriginMaximum = 3,
    }
    
    /// <summary>
    /// Negative, contiguous codes from -100 to -96. oc2dRegionNone is -96 rather than 0, so a
    /// zero-initialised value is neither a region nor None.
    /// </summary>
    public enum RegionConstants {
        
        oc2dRegionInChartArea = -100,
        
        oc2dRegionInLegend = -99,
        
        oc2dRegionInHeader = -98,
        
        oc2dRegionInFooter = -97,
        
        oc2dRegionNone = -96,
    }
    
    /// <summary>
    /// 1 means no rotation; only 90- and 270-degree turns follow.
    /// </summary>
    public enum RotationConstants {
        
        oc2dRotateNone = 1,
        
        oc2dRotate90Degrees = 2,
        
        oc2dRotate270Degrees = 3,
    }
    
    /// <summary>
    /// Passed as the Scale argument of DrawToDC and PrintChart, with values 1 to 5 and no zero.
    /// </summary>
    public enum ScaleConstants {
        
        oc2dScaleNone = 1,
        
        oc2dScaleToWidth = 2,
        
        oc2dScaleToHeight = 3,
        
        oc2dScaleToFit = 4,
        
        oc2dScaleToMax = 5,
    }
    
    public enum ShadingConstants {
        
        oc2dShadingColor = 1,
        
        oc2dShadingDithered = 2,
        
        oc2dShadingNone = 3,
    }
    
    /// <summary>
    /// Eleven shapes numbered 1 to 11, with oc2dShapeNone first at 1 rather than 0.
    /// </summary>
    public enum ShapeConstants {
        
        oc2dShapeNone = 1,
        
        oc2dShapeDot = 2,
        
        oc2dShapeBox = 3,
        
        oc2dShapeTriangle = 4,
        
        oc2dShapeDiamond = 5,
        
        oc2dShapeStar = 6,
        
        oc2dShapeVerticalLine = 7,
        
        oc2dShapeHorizontalLine = 8,
        
        oc2dShapeCross = 9,
        
        oc2dShapeCircle = 10,
        
        oc2dShapeSquare = 11,
    }
    
    /// <summary>
    /// Here the no-sort member comes last (3), unlike ShapeConstants and LinePatternConstants,
    /// where None is 1.
    /// </summary>
    public enum SortOrderConstants {
        
        oc2dSortOrderAscending = 1,
        
        oc2dSortOrderDescending = 2,
        
        oc2dSortOrderNone = 3,
    }
    
    public enum ThresholdConstants {
        
        oc2dThresholdSliceCutoff = 1,
        
        oc2dThresholdPercentile = 2,
    }
    
    /// <summary>
    /// Numbered 1 to 7 from seconds up to years in the order the names list, so integer comparison
    /// follows that order; for example, oc2dTimeDays (4) is less than oc2dTimeMonths (6).
    /// </summary>
    public enum TimeUnitConstants {
        
        oc2dTimeSeconds = 1,
        
        oc2dTimeMinutes = 2,
        
        oc2dTimeHours = 3,
        
        oc2dTimeDays = 4,
        
        oc2dTimeWeeks = 5,
        
        oc2dTimeMonths = 6,
        
        oc2dTimeYears = 7,
    }
}
