/*
 * Declares the dispatch interface for a chart group that converts between screen pixels and chart
 * data positions. Each conversion comes twice. DispIds 9 to 12 write their results through ref
 * parameters. DispIds 15 to 18, written 15 and 0x10 to 0x12, take the same inputs and return one
 * result object instead.
 */
namespace CybeTix
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("0BDF1A10-54D2-11CF-80BC-0020AF19EE14"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), DefaultMember("_ChartType"), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IChartGroup
    {
        /// <summary>
        /// x, y and Z are ref, so callers pass variables the component can overwrite. Over
        /// IDispatch they travel as by-reference VARIANTs, and the RegionConstants result is
        /// returned alongside them.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RegionConstants CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y, ref double Z);
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DataCoordToCoord(double x, double y, double Z, ref int XPixel, ref int YPixel);
        /// <summary>
        /// Row, Column and Distance are all ref ints written back by the call, while the pixel pair
        /// goes in by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(11)]
        RegionConstants CoordToDataIndex(int XPixel, int YPixel, ref int Row, ref int Column, ref int Distance);
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DataIndexToCoord(int Row, int Column, ref int XPixel, ref int YPixel);
        /// <summary>
        /// DragZValue and SurfaceValue return their double directly, with no ref outputs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(13)]
        double DragZValue(int Row, int Column, int XPixel, int YPixel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        double SurfaceValue(double x, double y);
        /// <summary>
        /// Returns one wrapped interface in place of the three ref outputs that CoordToDataCoord
        /// writes for the same pixel pair.
        /// </summary>
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DDataCoordResult CoordToDataCoordObject(int XPixel, int YPixel);
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DCoordResult DataCoordToCoordObject(double x, double y, double Z);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x11)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DDataIndexResult CoordToDataIndexObject(int XPixel, int YPixel);
        [DispId(0x12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DCoordResult DataIndexToCoordObject(int Row, int Column);
    }
}
