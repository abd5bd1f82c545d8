/*
 * Wraps one chart group of the control as a COM-imported class that converts between pixel
 * positions and chart data, both as data coordinates and as series/point indexes. Each conversion
 * has a ref-argument form and an Object form that returns a result object instead. The
 * pixel-to-data ref forms also return a RegionConstants value.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CalterixChart2D
{
	/// <summary>
	/// The default member is _ChartType, so default-property access on a group reads the chart
	/// type.
	/// </summary>
	[DefaultMember("_ChartType")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("D86FB463-2743-11CF-A641-E996DF2C9318")]
	[ComImport()]
	public class ChartGroupClass : IChartGroup,ChartGroup
	{
		/// <summary>
		/// The control writes x and y back through the ref arguments, and the return value is a
		/// RegionConstants value.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern RegionConstants CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y);

		/// <summary>
		/// This is the inverse direction; it returns nothing and delivers the pixel position
		/// through the two ref ints.
		/// </summary>
		[DispId(10)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void DataCoordToCoord(double x, double y, ref int XPixel, ref int YPixel);

		/// <summary>
		/// Focus is passed as the FocusConstants enum here, and Series, Point and Distance are
		/// written back by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(11)]
		public virtual extern RegionConstants CoordToDataIndex(int XPixel, int YPixel, FocusConstants Focus, ref int Series, ref int Point, ref int Distance);

		[DispId(12)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void DataIndexToCoord(int Series, int Point, ref int XPixel, ref int YPixel);

		[DispId(17)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DDataCoordResult CoordToDataCoordObject(int XPixel, int YPixel);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(18)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DCoordResult DataCoordToCoordObject(double x, double y);

		/// <summary>
		/// The Object form takes Focus as a short instead of the enum used by CoordToDataIndex.
		/// </summary>
		[DispId(19)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DDataIndexResult CoordToDataIndexObject(int XPixel, int YPixel, short Focus);

		/// <summary>
		/// Both data-to-pixel Object forms return the same Chart2DCoordResult type.
		/// </summary>
		[DispId(20)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DCoordResult DataIndexToCoordObject(int Series, int Point);
	}
}
