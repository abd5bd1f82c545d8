namespace CalterixChart2D
{

	/// <summary>
	/// The <see cref="AxisCollection.Item"/> property of the <see cref="AxisCollection"/> object is used to specify a particular axis. Use the constants listed here to specify an X, Y, or Y2 axis.
	/// </summary>
	public enum AxisIDConstants
	{
		/// <summary>
		/// These values are the indexes passed to the axis collection, with X at zero.
		/// </summary>
		oc2dAxisX = 0,
		oc2dAxisY = 1,
		oc2dAxisY2 = 2
	}
}
