namespace CalterixChart2D
{

	/// <summary>
	/// The <see cref="AxisScale.AnnotationMethod"/> property of an <see cref="AxisScale"/> object specifies the annotation used for an axis. 
	/// Use the constants listed here to specify the desired axis annotation method.
	/// </summary>
	public enum AnnotationMethodConstants
	{
		/// <summary>
		/// Zero selects plain values, so an unset field means value annotation.
		/// </summary>
		oc2dAnnotateValues = 0,
		oc2dAnnotatePointLabels = 1,
		oc2dAnnotateValueLabels = 2,
		oc2dAnnotateTimeLabels = 3
	}
}
