/*
 * Gives managed access to the chart's point data through a COM-imported class whose extern members
 * are forwarded to the control. Per-series ranges and per-point values appear as get_/set_ method
 * pairs that share one dispatch id. That is the COM form of indexed properties taking Series and
 * Point arguments. Whole vectors and arrays move in and out as VARIANT-wrapped values. Loading,
 * saving, sorting, shifting and incremental drawing of new points are separate calls returning
 * bools from the control.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CalterixChart2D
{
	/// <summary>
	/// Wrapper for the chart's data object; series and point indexes are passed through to the
	/// control unchecked on the managed side.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("D86FB461-2743-11CF-A641-E996DF2C9318")]
	[ComImport()]
	public class Chart2DDataClass : IChart2DData,Chart2DData
	{
		/// <summary>
		/// A get_/set_ pair marked SpecialName with the same DispId forms one indexed property,
		/// here FirstPoint[Series]. In each setter, the last parameter (p1 or p2) is the value
		/// being assigned.
		/// </summary>
		[DispId(17)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int get_FirstPoint(int Series);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(17)]
		public virtual extern void set_FirstPoint(int Series, int p1);

		/// <summary>
		/// LastPoint[Series] follows the same pattern as FirstPoint.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(18)]
		public virtual extern int get_LastPoint(int Series);

		[DispId(18)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_LastPoint(int Series, int p1);

		/// <summary>
		/// x[Series, Point] is indexed by both series and point, so the setter's value moves to the
		/// third argument, p2.
		/// </summary>
		[DispId(19)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern double get_x(int Series, int Point);

		[DispId(19)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_x(int Series, int Point, double p2);

		/// <summary>
		/// y[Series, Point] mirrors x.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(20)]
		public virtual extern double get_y(int Series, int Point);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(20)]
		public virtual extern void set_y(int Series, int Point, double p2);

		/// <summary>
		/// Loads point data from a file path; this is separate from the chart control's own Load.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(10)]
		public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

		/// <summary>
		/// The argument order is series, count, destination, source. Note that Dest comes before
		/// Src, so swapping them changes which block of points moves.
		/// </summary>
		[DispId(11)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool ShiftPoints(int Series, int NumPoints, int Dest, int Src);

		/// <summary>
		/// Sort takes no arguments.
		/// </summary>
		[DispId(12)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool Sort();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(13)]
		public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

		/// <summary>
		/// Dispatch id 0 marks the default member. It is hidden from type-library browsers and has
		/// the same Series, Point and double signature as y.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(0)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern double get__Y(int Series, int Point);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(0)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set__Y(int Series, int Point, double p2);

		/// <summary>
		/// The four ref bools are written back by the control, so callers must pass initialised
		/// variables and read them after the call.
		/// </summary>
		[DispId(14)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CheckNewPoints(int Series, int NewPoints, ref bool IsOutsideXMin, ref bool IsOutsideXMax, ref bool IsOutsideYMin, ref bool IsOutsideYMax);

		/// <summary>
		/// DrawNewPoints takes the same Series and NewPoints pair as CheckNewPoints.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(15)]
		public virtual extern bool DrawNewPoints(int Series, int NewPoints);

		/// <summary>
		/// SeriesDisplay[Series] is an indexed property carried as a short.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(21)]
		public virtual extern short get_SeriesDisplay(int Series);

		[DispId(21)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_SeriesDisplay(int Series, short p1);

		/// <summary>
		/// The array argument is marshalled as a VARIANT, so a managed array is converted to a
		/// SAFEARRAY for the control.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(22)]
		public virtual extern bool CopyXVectorIn(int Series, [MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ vArray);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(23)]
		public virtual extern bool CopyYVectorIn(int Series, [MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ vArray);

		/// <summary>
		/// Unlike the per-series vector calls, the Y array copy takes no Series argument.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(24)]
		public virtual extern bool CopyYArrayIn([MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ vArray);

		/// <summary>
		/// The Out variants mirror the In variants with the same VARIANT marshalling and argument
		/// shape.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(25)]
		public virtual extern bool CopyXVectorOut(int Series, [MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ vArray);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(26)]
		public virtual extern bool CopyYVectorOut(int Series, [MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ vArray);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(27)]
		public virtual extern bool CopyYArrayOut([MarshalAs(UnmanagedType.Struct)] Object /* VARIANT */ vArray);

		/// <summary>
		/// Takes an old and a new value and returns an int computed by the control.
		/// </summary>
		[DispId(28)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int UpdateDataValue(double OldValue, double NewValue);

		/// <summary>
		/// Returns the same check outcome as CheckNewPoints, but as a result object instead of four
		/// ref flags.
		/// </summary>
		[DispId(29)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DCheckNewPointsResult CheckNewPointsObject(int Series, int NewPoints);

		/// <summary>
		/// URL-based counterpart of Load.
		/// </summary>
		[DispId(30)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
	}
}
