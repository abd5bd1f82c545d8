/*
 * Declares the late-bound COM surface of a 3D chart control: dispatch interfaces for its label,
 * value-label, data-color and contour collections and for the chart itself, the enumerations whose
 * integer values those members take, and two creatable collection classes. No logic runs in
 * managed code. Every call is forwarded by the runtime to the COM object and matched by DispId, so
 * the numbers, not the member names or their order, decide which native member runs. Changing a
 * DispId silently retargets a call rather than failing to compile.
 */
namespace CybeTix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// InterfaceIsIDispatch makes the interface dispatch-only, so every call goes through IDispatch
    /// with the DispIds below rather than vtable order; member order here need not match the type
    /// library.
    /// </summary>
    [ComImport()]
    [Guid("2DC4A1F6-5CB3-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface ILabelCollection
    {
        
        /// <summary>
        /// Text goes over as a BSTR and Before as a VARIANT. Before is marked optional, so a caller
        /// may leave it out.
        /// </summary>
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Label Add([MarshalAs(UnmanagedType.BStr)] string Text, [MarshalAs(UnmanagedType.Struct), Optional] object Before);
        
        /// <summary>
        /// Index is marshaled as a VARIANT, so whatever boxed value the caller passes is forwarded
        /// unchanged; which kinds of key the control accepts is decided on the native side.
        /// </summary>
        [DispId(4)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// DispId 0 is the standard default-member id, so late-bound callers that index the
        /// collection directly reach this accessor; FHidden only hides it from type browsers.
        /// </summary>
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Label get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(6)]
        void RemoveAll();
    }

    /// <summary>
    /// Dispatch-only like ILabelCollection, but each entry pairs a numeric Value with its display
    /// Text, and Add takes no insertion position.
    /// </summary>
    [ComImport()]
    [Guid("2DC4A1FA-5CB3-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IValueLabelCollection
    {

        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ValueLabel Add(double Value, [MarshalAs(UnmanagedType.BStr)] string Text);

        /// <summary>
        /// Remove, the DispId 0 item accessor and RemoveAll reuse the same ids as in
        /// ILabelCollection.
        /// </summary>
        [DispId(4)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ValueLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(6)]
        void RemoveAll();
    }

    /// <summary>
    /// Entries are addressed by a Row and Column pair rather than one index, and Remove and Add
    /// swap DispIds 3 and 4 compared with the label collections, so ids cannot be copied between
    /// these interfaces.
    /// </summary>
    [ComImport()]
    [Guid("022ED8BA-50F0-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IDataColorCollection
    {
        
        [DispId(3)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column);
        
        /// <summary>
        /// Color is a 32-bit OLE_COLOR; for an RGB value the low byte is red, then green, then
        /// blue, so pure red is 0x000000FF.
        /// </summary>
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        DataColor Add([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column, [ComAliasName("StdType.OLE_COLOR")] uint Color);
        
        /// <summary>
        /// The default member here takes two arguments, Row then Column, in that order.
        /// </summary>
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        DataColor get__Item([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column);
        
        [DispId(6)]
        void RemoveAll();
    }

    [ComImport()]
    [Guid("7951F672-5749-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IContourStyleCollection
    {
        
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ContourStyle Add([MarshalAs(UnmanagedType.Struct), Optional] object Before);
        
        /// <summary>
        /// Unlike the label collections, Remove reports its outcome as a bool.
        /// </summary>
        [DispId(4)]
        bool Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(5)]
        int CalcIndex([MarshalAs(UnmanagedType.Struct)] object LevelIndex);
        
        [DispId(6)]
        void Reset();
        
        /// <summary>
        /// Load and Save return the control's own bool result; a failing HRESULT from the call
        /// would surface as an exception instead.
        /// </summary>
        [DispId(7)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [DispId(8)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ContourStyle get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// RemoveAll sits at DispId 10 here because 6 belongs to Reset; giving it the 6 used by the
        /// other collections would call Reset instead.
        /// </summary>
        [DispId(10)]
        void RemoveAll();
    }

    [ComImport()]
    [Guid("7951F674-5749-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IContourLevels
    {
        
        /// <summary>
        /// The getter and setter share DispId 0, the default member, reading or writing one level
        /// picked by Index; p1 is the new value.
        /// </summary>
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        double get__Value([MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void set__Value([MarshalAs(UnmanagedType.Struct)] object Index, double p1);
        
        /// <summary>
        /// Add and Remove take the level value itself rather than a position.
        /// </summary>
        [DispId(4)]
        void Add(double Value);
        
        [DispId(5)]
        void Remove(double Value);
        
        [DispId(6)]
        int CalcIndex(double Value);
        
        [DispId(7)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [DispId(8)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
    }

    /// <summary>
    /// No member is zero, so default(InterpolationConstants) is 0, which names no mode; the same
    /// holds for every enum here that starts at 1.
    /// </summary>
    public enum InterpolationConstants
    {
        
        oc3dInterpolateLinearSpline = 1,
        
        oc3dInterpolateCubicSpline = 2,
    }

    /// <summary>
    /// Seventeen fonts numbered 0 to 16 without gaps, so default(StrokeFontConstants) is
    /// oc3dCyrillicComplex.
    /// </summary>
    public enum StrokeFontConstants
    {
        
        oc3dCyrillicComplex = 0,
        
        oc3dGothicEnglish = 1,
        
        oc3dGothicGerman = 2,
        
        oc3dGothicItalian = 3,
        
        oc3dGreekComplex = 4,
        
        oc3dGreekComplexSmall = 5,
        
        oc3dGreekSimplex = 6,
        
        oc3dItalicComplex = 7,
        
        oc3dItalicComplexSmall = 8,
        
        oc3dItalicTriplex = 9,
        
        oc3dRomanComplex = 10,
        
        oc3dRomanComplexSmall = 11,
        
        oc3dRomanDuplex = 12,
        
        oc3dRomanSimplex = 13,
        
        oc3dRomanTriplex = 14,
        
        oc3dScriptComplex = 15,
        
        oc3dScriptSimplex = 16,
    }

    /// <summary>
    /// All five values are negative, from -100 up to -96.
    /// </summary>
    public enum RegionConstants
    {
        
        oc3dRegionInChartArea = -100,
        
        oc3dRegionInLegend = -99,
        
        oc3dRegionInHeader = -98,
        
        oc3dRegionInFooter = -97,
        
        oc3dRegionNone = -96,
    }

    /// <summary>
    /// Used as the Scale argument of DrawToDC and PrintChart.
    /// </summary>
    public enum ScaleConstants
    {
        
        oc3dScaleNone = 1,
        
        oc3dScaleToWidth = 2,
        
        oc3dScaleToHeight = 3,
        
        oc3dScaleToFit = 4,
        
        oc3dScaleToMax = 5,
    }

    public enum ImageLayoutConstants
    {
        
        oc3dImageCentered = 1,
        
        oc3dImageTiled = 2,
        
        oc3dImageFitted = 3,
        
        oc3dImageStretched = 4,
        
        oc3dImageStretchedToWidth = 5,
        
        oc3dImageStretchedToHeight = 6,
        
        oc3dImageCropFitted = 7,
    }

    public enum LegendTypeConstants
    {
        
        oc3dLegendTypeStepped = 1,
        
        oc3dLegendTypeContinuous = 2,
    }

    /// <summary>
    /// Only 0 and 100 are named; any other integer cast to this enum has no name.
    /// </summary>
    public enum PreviewMethodConstants
    {
        
        oc3dPreviewCube = 0,
        
        oc3dPreviewFull = 100,
    }

    public enum OrientationConstants
    {
        
        oc3dOrientVertical = 1,
        
        oc3dOrientHorizontal = 2,
    }

    /// <summary>
    /// Values are 1, 2 and 4 rather than consecutive.
    /// </summary>
    public enum PlaneConstants
    {
        
        oc3dXYPlane = 1,
        
        oc3dXZPlane = 2,
        
        oc3dYZPlane = 4,
    }

    public enum LinePatternConstants
    {
        
        oc3dLineNone = 1,
        
        oc3dLineSolid = 2,
        
        oc3dLineLongDash = 3,
        
        oc3dLineDotted = 4,
        
        oc3dLineShortDash = 5,
        
        oc3dLineLongShortLongDash = 6,
        
        oc3dLineDashDot = 7,
    }

    /// <summary>
    /// Starts at 0, so default(ZoneMethodConstants) is oc3dZoneContours.
    /// </summary>
    public enum ZoneMethodConstants
    {
        
        oc3dZoneContours = 0,
        
        oc3dZoneCells = 1,
    }

    /// <summary>
    /// Method DispIds are listed first; the properties at the end follow the summary placed above
    /// them.
    /// </summary>
    [ComImport()]
    [Guid("3D931501-4601-11CF-80B2-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DChart3D
    {
        /// <summary>
        /// -550 is the standard OLE id for Refresh, so hosts that call Refresh generically reach
        /// this member.
        /// </summary>
        [DispId(-550)]
        void Refresh();

        [DispId(15)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(16)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(17)]
        void CallAction(ActionConstants Action, int XCoord, int YCoord);

        /// <summary>
        /// Hdc is passed as a 32-bit int; Format and Scale travel as their enum integers, and Left,
        /// Top, Width and Height describe the target rectangle.
        /// </summary>
        [DispId(18)]
        bool DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);

        /// <summary>
        /// Takes the same Format, Scale and rectangle arguments as DrawToDC but no device context.
        /// </summary>
        [DispId(19)]
        bool PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);

        [DispId(20)]
        bool CopyToClipboard(FormatConstants Format);

        [DispId(21)]
        bool DrawToFile([MarshalAs(UnmanagedType.BStr)] string FileName, FormatConstants Format);

        /// <summary>
        /// Element is a 16-bit short.
        /// </summary>
        [DispId(22)]
        bool ShowChartEditorElement(short Element, bool Show);

        [DispId(23)]
        bool IsChartEditorElementVisible(short Element);

        [DispId(26)]
        bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);

        /// <summary>
        /// The three flags and Quality pass straight through; any range checking on Quality happens
        /// in the control.
        /// </summary>
        [DispId(27)]
        bool SaveImageAsJpeg([MarshalAs(UnmanagedType.BStr)] string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg);

        [DispId(28)]
        bool SaveImageAsPng([MarshalAs(UnmanagedType.BStr)] string FileName, bool Interlace);

        /// <summary>
        /// -552 is the standard OLE id for AboutBox.
        /// </summary>
        [DispId(-552)]
        void AboutBox();

        /// <summary>
        /// The properties R2ChartPanel reaches through AxChart3D. No type library gives their
        /// DispIds here; they take the numbers the 2D chart uses for the same names.
        /// </summary>
        [DispId(6)]
        bool IsBatched { get; set; }

        /// <summary>
        /// ChartArea, ChartGroups and ActionMaps are get-only; each returns a COM reference to a
        /// sub-object.
        /// </summary>
        [DispId(8)]
        ChartArea ChartArea { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(9)]
        ChartGroupCollection ChartGroups { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(12)]
        ActionMapCollection ActionMaps { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    /// <summary>
    /// As a ComImport class marked FCanCreate, new LabelCollectionClass() creates the COM object
    /// registered under this Guid. ClassInterfaceType.None stops the runtime from generating a
    /// class interface, so callers see only the listed interfaces.
    /// </summary>
    [ComImport()]
    [Guid("2DC4A1F7-5CB3-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class LabelCollectionClass : ILabelCollection, LabelCollection
    {
        
        /// <summary>
        /// extern with InternalCall and MethodCodeType.Runtime means the runtime supplies each body
        /// and forwards it to the COM object; every DispId must match the one on ILabelCollection.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Label Add([MarshalAs(UnmanagedType.BStr)] string Text, [MarshalAs(UnmanagedType.Struct), Optional] object Before);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Label get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }

    /// <summary>
    /// Same pattern as LabelCollectionClass, creating the object registered under this Guid and
    /// exposing IValueLabelCollection.
    /// </summary>
    [ComImport()]
    [Guid("2DC4A1FB-5CB3-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ValueLabelCollectionClass : IValueLabelCollection, ValueLabelCollection
    {

        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ValueLabel Add(double Value, [MarshalAs(UnmanagedType.BStr)] string Text);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ValueLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// RemoveAll keeps DispId 6, matching IValueLabelCollection.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
}
