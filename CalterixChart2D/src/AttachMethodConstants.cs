namespace CalterixChart2D
{

	/// <summary>
	/// The <see cref="PointPosition.AttachMethod"/> property specifies how a point marker is attached. 
	/// Use the constants listed here to specify the desired attachment method.
	/// </summary>
	public enum AttachMethodConstants
	{
		/// <summary>
		/// The last member combines the two data modes: a point picked by data index but positioned
		/// at a data Y value.
		/// </summary>
		oc2dAttachCoord = 0,
		oc2dAttachDataCoord = 1,
		oc2dAttachDataIndex = 2,
		oc2dAttachDataIndexDataY = 3
	}
}
