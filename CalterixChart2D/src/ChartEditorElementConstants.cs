/*
 * Numbers the chart editor's top-level elements, the pages under each, and a few entries inside
 * those pages. The values are arranged so that a page's number can be worked out from its
 * element's number.
 */
namespace CalterixChart2D
{

	/// <summary>
	/// Use the constants listed here with the <see cref="Chart2D.IsChartEditorElementVisible"/> and <see cref="Chart2D.ShowChartEditorElement"/> methods to specify the chart editor element whose state is queried or set.
	/// </summary>
	public enum ChartEditorElementConstants
	{
		/// <summary>
		/// Top-level elements take values 1 to 14, with 6 to 8 unused.
		/// </summary>
		oc2dceeControl = 1,
		oc2dceeAxes = 2,
		oc2dceeChartGroups = 3,
		oc2dceeChartStyles = 4,
		oc2dceeTitles = 5,
		oc2dceeView3D = 9,
		oc2dceeMarkers = 10,
		oc2dceeLegend = 11,
		oc2dceeChartArea = 12,
		oc2dceePlotArea = 13,
		oc2dceeChartLabels = 14,
		/// <summary>
		/// Each element's first page is 20 × element value + 21, and its later pages count up by
		/// one from there. For Control (1), that is 20 × 1 + 21 = 41.
		/// </summary>
		oc2dceeControlGeneral = 41,
		oc2dceeControlBorder = 42,
		oc2dceeControlInterior = 43,
		oc2dceeControlImage = 44,
		oc2dceeControlAbout = 45,
		/// <summary>
		/// For Axes (2), pages start at 20 × 2 + 21 = 61 and run to 68.
		/// </summary>
		oc2dceeAxesGeneral = 61,
		oc2dceeAxesAnnotation = 62,
		oc2dceeAxesScale = 63,
		oc2dceeAxesTitle = 64,
		oc2dceeAxesGrid = 65,
		oc2dceeAxesGridStyle = 66,
		oc2dceeAxesFont = 67,
		oc2dceeAxesPolarRadar = 68,
		/// <summary>
		/// For ChartGroups (3), pages start at 81 and run to 91, leaving no room before ChartStyles
		/// at 101.
		/// </summary>
		oc2dceeChartGroupsGeneral = 81,
		oc2dceeChartGroupsData = 82,
		oc2dceeChartGroupsLabels = 83,
		oc2dceeChartGroupsBinding = 84,
		oc2dceeChartGroupsBar = 85,
		oc2dceeChartGroupsCandle = 86,
		oc2dceeChartGroupsHiLoOpenClose = 87,
		oc2dceeChartGroupsPie = 88,
		oc2dceeChartGroupsOtherSlice = 89,
		oc2dceeChartGroupsPolar = 90,
		oc2dceeChartGroupsInternet = 91,
		oc2dceeChartStylesFillStyle = 101,
		oc2dceeChartStylesLineStyle = 102,
		oc2dceeChartStylesSymbolStyle = 103,
		oc2dceeTitlesGeneral = 121,
		oc2dceeTitlesLabel = 122,
		oc2dceeTitlesLocation = 123,
		oc2dceeTitlesBorder = 124,
		oc2dceeTitlesInterior = 125,
		oc2dceeTitlesFont = 126,
		oc2dceeTitlesImage = 127,
		/// <summary>
		/// View3D (9) still follows the rule: 20 × 9 + 21 = 201. The gap at elements 6 to 8
		/// therefore leaves 141 to 181 unused.
		/// </summary>
		oc2dceeView3DGeneral = 201,
		oc2dceeMarkersGeneral = 221,
		oc2dceeMarkersAttach = 222,
		oc2dceeMarkersLineStyle = 223,
		/// <summary>
		/// For Legend (11), pages start at 20 × 11 + 21 = 241.
		/// </summary>
		oc2dceeLegendGeneral = 241,
		oc2dceeLegendLocation = 242,
		oc2dceeLegendBorder = 243,
		oc2dceeLegendInterior = 244,
		oc2dceeLegendFont = 245,
		oc2dceeLegendImage = 246,
		oc2dceeChartAreaGeneral = 261,
		oc2dceeChartAreaLocation = 262,
		oc2dceeChartAreaBorder = 263,
		oc2dceeChartAreaInterior = 264,
		oc2dceeChartAreaImage = 265,
		oc2dceePlotAreaGeneral = 281,
		oc2dceePlotAreaInterior = 282,
		oc2dceePlotAreaImage = 283,
		/// <summary>
		/// For ChartLabels (14), pages start at 301; this is the last block built by the 20 × value
		/// + 21 rule.
		/// </summary>
		oc2dceeChartLabelsGeneral = 301,
		oc2dceeChartLabelsLabel = 302,
		oc2dceeChartLabelsBorder = 303,
		oc2dceeChartLabelsInterior = 304,
		oc2dceeChartLabelsFont = 305,
		oc2dceeChartLabelsLocation = 306,
		oc2dceeChartLabelsImage = 307,
		/// <summary>
		/// From 361, values name Load, Save, Add, Remove, Sort, Edit and Series entries within
		/// pages. These come in blocks 40 apart (361, 401, 441) whose order does not follow the
		/// parent element values.
		/// </summary>
		oc2dceeControlGeneralLoad = 361,
		oc2dceeControlGeneralSave = 362,
		oc2dceeChartStylesAdd = 401,
		oc2dceeChartStylesRemove = 402,
		oc2dceeChartGroupsDataLoad = 441,
		oc2dceeChartGroupsDataSave = 442,
		oc2dceeChartGroupsDataSort = 443,
		oc2dceeChartGroupsDataEdit = 444,
		oc2dceeChartGroupsDataSeries = 445
	}
}
