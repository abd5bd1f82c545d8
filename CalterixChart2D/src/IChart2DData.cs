namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// IChart2DData Interface
    /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("D86FB460-2743-11CF-A641-E996DF2C9318")]
    [ComImport()]
    public interface IChart2DData
    {
        /// <summary>
        /// FirstPoint
        ///
        /// Return Type: int
        /// Series: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(17)]
        int get_FirstPoint
        (
            int Series
        );
        /// <summary>
        /// FirstPoint
        ///
        /// Return Type: Void
        /// Series: int
        /// pRetVal: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(17)]
        void set_FirstPoint
        (
            int Series,
            int p1
        );
        /// <summary>
        /// LastPoint
        ///
        /// Return Type: int
        /// Series: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(18)]
        int get_LastPoint
        (
            int Series
        );
        /// <summary>
        /// LastPoint
        ///
        /// Return Type: Void
        /// Series: int
        /// Point: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(18)]
        void set_LastPoint
        (
            int Series,
            int p1
        );
        /// <summary>
        /// x
        ///
        /// Return Type: double
        /// Series: int
        /// Point: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(19)]
        double get_x
        (
            int Series,
            int Point
        );
        /// <summary>
        /// x
        ///
        /// Return Type: Void
        /// Series: int
        /// Point: int
        /// pRetVal: double
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(19)]
        void set_x
        (
            int Series,
            int Point,
            double p2
        );
        /// <summary>
        /// y
        ///
        /// Return Type: double
        /// Series: int
        /// Point: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(20)]
        double get_y
        (
            int Series,
            int Point
        );
        /// <summary>
        /// y
        ///
        /// Return Type: Void
        /// Series: int
        /// Point: int
        /// pRetVal: double
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(20)]
        void set_y
        (
            int Series,
            int Point,
            double p2
        );
        /// <summary>
        /// Load
        ///
        /// Return Type: VARIANT_BOOL
        /// FileName: BSTR
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(10)]
        bool Load
        (
            [MarshalAs(UnmanagedType.BStr)] string FileName
        );
        /// <summary>
        /// ShiftPoints
        ///
        /// Return Type: VARIANT_BOOL
        /// Series: int
        /// NumPoints: int
        /// Dest: int
        /// Src: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(11)]
        bool ShiftPoints
        (
            int Series,
            int NumPoints,
            int Dest,
            int Src
        );
        /// <summary>
        /// Sort
        ///
        /// Return Type: VARIANT_BOOL
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(12)]
        bool Sort();
        /// <summary>
        /// Save
        ///
        /// Return Type: VARIANT_BOOL
        /// FileName: BSTR
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(13)]
        bool Save
        (
            [MarshalAs(UnmanagedType.BStr)] string FileName
        );
        /// <summary>
        /// _Y
        ///
        /// Return Type: double
        /// Series: int
        /// Point: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        double get__Y
        (
            int Series,
            int Point
        );
        /// <summary>
        /// _Y
        ///
        /// Return Type: Void
        /// Series: int
        /// Point: int
        /// pRetVal: double
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        void set__Y
        (
            int Series,
            int Point,
            double p2
        );
        /// <summary>
        /// CheckNewPoints
        ///
        /// Return Type: VARIANT_BOOL
        /// Series: int
        /// NewPoints: int
        /// IsOutsideXMin: VARIANT_BOOL*
        /// IsOutsideXMax: VARIANT_BOOL*
        /// IsOutsideYMin: VARIANT_BOOL*
        /// IsOutsideYMax: VARIANT_BOOL*
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(14)]
        bool CheckNewPoints
        (
            int Series,
            int NewPoints,
            ref bool IsOutsideXMin,
            ref bool IsOutsideXMax,
            ref bool IsOutsideYMin,
            ref bool IsOutsideYMax
        );
        /// <summary>
        /// DrawNewPoints
        ///
        /// Return Type: VARIANT_BOOL
        /// Series: int
        /// NewPoints: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(15)]
        bool DrawNewPoints
        (
            int Series,
            int NewPoints
        );
        /// <summary>
        /// SeriesDisplay
        ///
        /// Return Type: short
        /// Series: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(21)]
        short get_SeriesDisplay
        (
            int Series
        );
        /// <summary>
        /// SeriesDisplay
        ///
        /// Return Type: Void
        /// Series: int
        /// p1: short
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(21)]
        void set_SeriesDisplay
        (
            int Series,
            short p1
        );
        /// <summary>
        /// CopyXVectorIn
        ///
        /// Return Type: VARIANT_BOOL
        /// Series: int
        /// vArray: VARIANT
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(22)]
        bool CopyXVectorIn
        (
            int Series,
            [MarshalAs(UnmanagedType.Struct)] object vArray
        );
        /// <summary>
        /// CopyYVectorIn
        ///
        /// Return Type: VARIANT_BOOL
        /// Series: int
        /// vArray: VARIANT
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(23)]
        bool CopyYVectorIn
        (
            int Series,
            [MarshalAs(UnmanagedType.Struct)] object vArray
        );
        /// <summary>
        /// CopyYArrayIn
        ///
        /// Return Type: VARIANT_BOOL
        /// vArray: VARIANT
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(24)]
        bool CopyYArrayIn
        (
            [MarshalAs(UnmanagedType.Struct)] object vArray
        );
        /// <summary>
        /// CopyXVectorOut
        ///
        /// Return Type: VARIANT_BOOL
        /// Series: int
        /// vArray: VARIANT
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(25)]
        bool CopyXVectorOut
        (
            int Series,
            [MarshalAs(UnmanagedType.Struct)] object vArray
        );
        /// <summary>
        /// CopyYVectorOut
        ///
        /// Return Type: VARIANT_BOOL
        /// Series: int
        /// vArray: VARIANT
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(26)]
        bool CopyYVectorOut
        (
            int Series,
            [MarshalAs(UnmanagedType.Struct)] object vArray
        );
        /// <summary>
        /// CopyYArrayOut
        ///
        /// Return Type: VARIANT_BOOL
        /// vArray: VARIANT
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(27)]
        bool CopyYArrayOut
        (
            [MarshalAs(UnmanagedType.Struct)] object vArray
        );
        /// <summary>
        /// UpdateDataValue
        ///
        /// Return Type: int
        /// OldValue: double
        /// NewValue: double
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(28)]
        int UpdateDataValue
        (
            double OldValue,
            double NewValue
        );
        /// <summary>
        /// CheckNewPointsObject
        ///
        /// Return Type: Chart2DCheckNewPointsResult*
        /// Series: int
        /// NewPoints: int
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(29)]
        Chart2DCheckNewPointsResult CheckNewPointsObject
        (
            int Series,
            int NewPoints
        );
        /// <summary>
        /// LoadURL
        ///
        /// Return Type: VARIANT_BOOL
        /// URLName: BSTR
        ///
        /// GUID: {D86FB460-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(30)]
        bool LoadURL
        (
            [MarshalAs(UnmanagedType.BStr)] string URLName
        );
    }
}
