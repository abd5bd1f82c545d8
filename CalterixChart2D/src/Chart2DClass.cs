/*
 * Exposes the charting ActiveX control to managed code as a COM-imported class whose members have
 * no managed bodies, so the runtime forwards every call to the control by its dispatch id. The
 * members fall into three groups. Whole-chart operations load, save, print, render and export the
 * chart. Read-only getters hand back sub-objects such as titles, legend, border, chart area,
 * groups, labels and action maps for further setup. Settable flags, handles and paths complete the
 * set. Strings cross the boundary as BSTRs and sub-objects as COM interface pointers. Events reach
 * callers through the source interface named in the attributes, where the string form lists
 * interface names separated by null characters and ends with a double null.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CalterixChart2D
{
	/// <summary>
	/// The licensed flag means creating the control needs a valid license on the machine; events
	/// arrive through _DChart2DEvents.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("CalterixChart2D._DChart2DEvents\0\0")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	[Guid("92D71E93-25A8-11CF-A640-9986B64D9618")]
	[ComImport()]
	public class Chart2DClass : _DChart2D,Chart2D,_DChart2DEvents_Event
	{
		/// <summary>
		/// Negative dispatch ids are the standard automation ids; Refresh redraws the control.
		/// </summary>
		[DispId(-550)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void Refresh();

		/// <summary>
		/// Loads the whole chart description from a file named by a BSTR path; the bool comes back
		/// from the control rather than being computed here, so callers should check it.
		/// </summary>
		[DispId(14)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

		/// <summary>
		/// Counterpart of Load, writing the chart description to the given path and returning the
		/// control's bool.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(15)]
		public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

		/// <summary>
		/// Applies one ActionConstants action at a pixel position on the control; both coordinates
		/// are plain ints passed through unchanged.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(16)]
		public virtual extern void CallAction(ActionConstants Action, int XCoord, int YCoord);

		/// <summary>
		/// Renders into a device context the caller supplies as an int handle, inside the rectangle
		/// given by Left, Top, Width and Height. The output format and scaling come from the two
		/// enums.
		/// </summary>
		[DispId(17)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);

		/// <summary>
		/// Takes the same format, scale and rectangle arguments as DrawToDC but needs no device
		/// context from the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(18)]
		public virtual extern bool PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);

		/// <summary>
		/// Only the output format is chosen here; no rectangle or scale is passed.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(19)]
		public virtual extern bool CopyToClipboard(FormatConstants Format);

		/// <summary>
		/// Writes the rendered chart to a file path in the chosen format. This differs from Save,
		/// which stores the chart description rather than an image.
		/// </summary>
		[DispId(20)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool DrawToFile([MarshalAs(UnmanagedType.BStr)] string FileName, FormatConstants Format);

		/// <summary>
		/// Chart editor elements are identified by a short number. The element shown or hidden here
		/// can be queried afterwards with IsChartEditorElementVisible.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(22)]
		public virtual extern bool ShowChartEditorElement(short Element, bool Show);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(23)]
		public virtual extern bool IsChartEditorElementVisible(short Element);

		/// <summary>
		/// Counterpart of Load that takes a URL string in place of a file name.
		/// </summary>
		[DispId(26)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);

		/// <summary>
		/// Quality and the three boolean encoding options are handed to the control unchanged, with
		/// no range check on this side.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(27)]
		public virtual extern bool SaveImageAsJpeg([MarshalAs(UnmanagedType.BStr)] string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg);

		/// <summary>
		/// PNG export takes only an interlace flag besides the path.
		/// </summary>
		[DispId(28)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool SaveImageAsPng([MarshalAs(UnmanagedType.BStr)] string FileName, bool Interlace);

		/// <summary>
		/// Dispatch id -552 is the standard automation AboutBox id.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(-552)]
		public virtual extern void AboutBox();

		/// <summary>
		/// Header and Footer share the Title type and have no setter. To change a title, modify the
		/// returned object instead of assigning a new one.
		/// </summary>
		[DispId(1)]
		public virtual extern Title Header { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		[DispId(2)]
		public virtual extern Title Footer { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		[DispId(3)]
		public virtual extern Legend Legend { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		/// <summary>
		/// Border and Interior are likewise get-only sub-objects that are configured in place.
		/// </summary>
		[DispId(4)]
		public virtual extern Border Border { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		[DispId(5)]
		public virtual extern Interior Interior { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		/// <summary>
		/// IsBatched and IsDoubleBuffered are plain boolean properties stored on the control, with
		/// both get and set.
		/// </summary>
		[DispId(6)]
		public virtual extern bool IsBatched { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

		[DispId(7)]
		public virtual extern bool IsDoubleBuffered { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

		[DispId(8)]
		public virtual extern ChartArea ChartArea { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		/// <summary>
		/// ChartGroups and ChartLabels return collection interfaces; individual groups are reached
		/// through them rather than from this class.
		/// </summary>
		[DispId(9)]
		public virtual extern ChartGroupCollection ChartGroups { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		[DispId(10)]
		public virtual extern ChartLabelCollection ChartLabels { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		/// <summary>
		/// ErrorOffset is a settable int held by the control.
		/// </summary>
		[DispId(11)]
		public virtual extern int ErrorOffset { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

		[DispId(12)]
		public virtual extern ActionMapCollection ActionMaps { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		/// <summary>
		/// Dispatch id -515 is the standard automation hWnd id; the window handle is carried as a
		/// 32-bit int in both directions.
		/// </summary>
		[DispId(-515)]
		public virtual extern int hWnd { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

		[DispId(13)]
		public virtual extern bool AllowUserChanges { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

		/// <summary>
		/// DataSource is marshalled as a COM interface pointer both when read and when assigned.
		/// </summary>
		[DispId(21)]
		public virtual extern IDataCursor DataSource { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: MarshalAs(UnmanagedType.Interface)] set; }

		/// <summary>
		/// ChartDispatch comes back as a bare IDispatch typed object, so members on it must be
		/// reached by late binding.
		/// </summary>
		[DispId(24)]
		public virtual extern object ChartDispatch { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.IDispatch)] get; }

		/// <summary>
		/// DataPath is a BSTR string in both directions.
		/// </summary>
		[DispId(25)]
		public virtual extern string DataPath { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: MarshalAs(UnmanagedType.BStr)] set; }
	}
}
