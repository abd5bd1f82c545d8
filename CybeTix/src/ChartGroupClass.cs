/*
 * Wraps a chart group whose methods convert between screen positions and data positions or
 * indices. Each conversion comes in two forms: one writes its results through ref parameters, and
 * the other, ending in Object, returns a result object.
 */
namespace CybeTix
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, DefaultMember("_ChartType"), ClassInterface(ClassInterfaceType.None), Guid("0BDF1A11-54D2-11CF-80BC-0020AF19EE14"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ChartGroupClass : IChartGroup, ChartGroup
    {
        /// <summary>
        /// x, y and Z are ref, so C# requires them to be assigned before the call; they come back
        /// filled, and the return value is a RegionConstants value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        public virtual extern RegionConstants CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y, ref double Z);
        /// <summary>
        /// Reverse of CoordToDataCoord: takes data x, y and Z and writes the pixel position through
        /// ref.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void DataCoordToCoord(double x, double y, double Z, ref int XPixel, ref int YPixel);
        /// <summary>
        /// Row, Column and Distance come back through ref; CoordToDataIndexObject returns them
        /// together in one Chart3DDataIndexResult instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        public virtual extern RegionConstants CoordToDataIndex(int XPixel, int YPixel, ref int Row, ref int Column, ref int Distance);
        /// <summary>
        /// Reverse of CoordToDataIndex: takes a row and column and writes the pixel position.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        public virtual extern void DataIndexToCoord(int Row, int Column, ref int XPixel, ref int YPixel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        public virtual extern double DragZValue(int Row, int Column, int XPixel, int YPixel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        public virtual extern double SurfaceValue(double x, double y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Chart3DDataCoordResult CoordToDataCoordObject(int XPixel, int YPixel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Chart3DCoordResult DataCoordToCoordObject(double x, double y, double Z);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Chart3DDataIndexResult CoordToDataIndexObject(int XPixel, int YPixel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Chart3DCoordResult DataIndexToCoordObject(int Row, int Column);
    }
}
