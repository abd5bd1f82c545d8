namespace CalterixChart2D
{

	/// <summary>
	/// The <see cref="Chart2D.AngleUnit"/> property specifies the angular measurement used for polar and radar annotation. Use these constants to specify the desired unit of angular measurement.
	/// </summary>
	public enum AngleUnitConstants
	{
		/// <summary>
		/// Numbering starts at 1, so a zero value does not name any unit.
		/// </summary>
		oc2dAngleUnitDegrees = 1,
		oc2dAngleUnitRadians = 2,
		oc2dAngleUnitGrads = 3
	}
}
