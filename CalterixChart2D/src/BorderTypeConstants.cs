namespace CalterixChart2D
{

	/// <summary>
	/// The <see cref="Border.Type"/> property specifies the border type. Use the constants listed here to specify the desired border type.
	/// </summary>
	public enum BorderTypeConstants
	{
		/// <summary>
		/// None is zero, so an unset border type means no border.
		/// </summary>
		oc2dBorderNone = 0,
		oc2dBorder3DOut = 1,
		oc2dBorder3DIn = 2,
		oc2dBorderShadow = 3,
		oc2dBorderPlain = 4,
		oc2dBorderEtchedIn = 5,
		oc2dBorderEtchedOut = 6,
		oc2dBorderFrameIn = 7,
		oc2dBorderFrameOut = 8,
		oc2dBorderBevel = 9
	}
}
