namespace CalterixChart2D
{

	/// <summary>
	/// The <see cref="PictureAnchor.Anchor"/> property of the <see cref="PictureAnchor"/> object determines how a user image is positioned within a chart. 
	/// Use the constants listed here to specify the alignment.
	/// </summary>
	public enum AnchorConstants
	{
		/// <summary>
		/// North and South occupy bit values 16 and 32, East and West bit values 1 and 2, so each
		/// corner is the sum of its two sides, e.g. NorthEast is 16 + 1 = 17.
		/// </summary>
		oc2dAnchorNorth = 16,
		oc2dAnchorSouth = 32,
		oc2dAnchorEast = 1,
		oc2dAnchorWest = 2,
		oc2dAnchorNorthEast = 17,
		oc2dAnchorNorthWest = 18,
		oc2dAnchorSouthEast = 33,
		oc2dAnchorSouthWest = 34,
		oc2dAnchorCenter = 0,
		/// <summary>
		/// Auto at 256 sits outside the bits the directions use, so it cannot be built by combining
		/// them.
		/// </summary>
		oc2dAnchorAuto = 256
	}
}
