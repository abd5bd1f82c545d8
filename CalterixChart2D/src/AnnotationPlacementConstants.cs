namespace CalterixChart2D
{

	/// <summary>
	/// The <see cref="AxisScale.AnnotationPlacement"/> property of an <see cref="AxisScale"/> object determines which side of the axis that annotation is placed. 
	/// Use the constants listed here to specify the desired placement of axis annotation.
	/// </summary>
	public enum AnnotationPlacementConstants
	{
		/// <summary>
		/// Auto is zero, so a default-initialized field leaves the side choice to the control.
		/// </summary>
		oc2dAnnotateAuto = 0,
		oc2dAnnotateOrigin = 1,
		oc2dAnnotateMinimum = 2,
		oc2dAnnotateMaximum = 3
	}
}
