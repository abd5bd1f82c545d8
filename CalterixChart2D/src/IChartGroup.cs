namespace CalterixChart2D
{
    using System.Reflection;
    using System.Runtime.InteropServices;

    /// <summary>
    /// IChartGroup Interface
    /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
    /// </summary>
    [DefaultMember("_ChartType")]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("D86FB462-2743-11CF-A641-E996DF2C9318")]
    [ComImport()]
    public interface IChartGroup
    {
        /// <summary>
        /// CoordToDataCoord
        ///
        /// Return Type: RegionConstants
        /// XPixel: int
        /// YPixel: int
        /// x: double*
        /// y: double*
        ///
        /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(9)]
        CalterixChart2D.RegionConstants CoordToDataCoord
        (
            int XPixel,
            int YPixel,
            [MarshalAs(UnmanagedType.R8)] ref double x,
            [MarshalAs(UnmanagedType.R8)] ref double y
        );
        /// <summary>
        /// DataCoordToCoord
        ///
        /// Return Type: Void
        /// x: double
        /// y: double
        /// XPixel: int*
        /// YPixel: int*
        ///
        /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(10)]
        void DataCoordToCoord
        (
            double x,
            double y,
            [MarshalAs(UnmanagedType.I4)] ref int XPixel,
            [MarshalAs(UnmanagedType.I4)] ref int YPixel
        );
        /// <summary>
        /// CoordToDataIndex
        ///
        /// Return Type: RegionConstants
        /// XPixel: int
        /// YPixel: int
        /// Focus: FocusConstants
        /// Series: int*
        /// Point: int*
        /// Distance: int*
        ///
        /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(11)]
        CalterixChart2D.RegionConstants CoordToDataIndex
        (
            int XPixel,
            int YPixel,
            CalterixChart2D.FocusConstants Focus,
            [MarshalAs(UnmanagedType.I4)] ref int Series,
            [MarshalAs(UnmanagedType.I4)] ref int Point,
            [MarshalAs(UnmanagedType.I4)] ref int Distance
        );
        /// <summary>
        /// DataIndexToCoord
        ///
        /// Return Type: Void
        /// Series: int
        /// Point: int
        /// XPixel: int*
        /// YPixel: int*
        ///
        /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(12)]
        void DataIndexToCoord
        (
            int Series,
            int Point,
            [MarshalAs(UnmanagedType.I4)] ref int XPixel,
            [MarshalAs(UnmanagedType.I4)] ref int YPixel
        );
        /// <summary>
        /// CoordToDataCoordObject
        ///
        /// Return Type: Chart2DDataCoordResult*
        /// XPixel: int
        /// YPixel: int
        ///
        /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(17)]
        Chart2DDataCoordResult CoordToDataCoordObject
        (
            int XPixel,
            int YPixel
        );
        /// <summary>
        /// DataCoordToCoordObject
        ///
        /// Return Type: Chart2DCoordResult*
        /// x: double
        /// y: double
        ///
        /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(18)]
        Chart2DCoordResult DataCoordToCoordObject
        (
            double x,
            double y
        );
        /// <summary>
        /// CoordToDataIndexObject
        ///
        /// Return Type: Chart2DDataIndexResult*
        /// XPixel: int
        /// YPixel: int
        /// Focus: short
        ///
        /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(19)]
        Chart2DDataIndexResult CoordToDataIndexObject
        (
            int XPixel,
            int YPixel,
            short Focus
        );
        /// <summary>
        /// DataIndexToCoordObject
        ///
        /// Return Type: Chart2DCoordResult*
        /// Series: int
        /// Point: int
        ///
        /// GUID: {D86FB462-2743-11CF-A641-E996DF2C9318}
        /// </summary>
        [DispId(20)]
        Chart2DCoordResult DataIndexToCoordObject
        (
            int Series,
            int Point
        );
    }
}
