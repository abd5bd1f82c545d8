namespace CalterixChart2D
{

	/// <summary>
	/// The <see cref="AxisScale.AnnotationCategory"/> property specifies the category of the numeric annotation for an axis. Use the constants listed here to specify the desired annotation category.
	/// </summary>
	public enum CategoryConstants
	{
		/// <summary>
		/// The values are not contiguous, so iterating over the numeric range would yield numbers
		/// that are not members.
		/// </summary>
		oc2dCategoryStandard = 1,
		oc2dCategoryNumber = 2,
		oc2dCategoryCurrency = 3,
		oc2dCategoryAccounting = 4,
		oc2dCategoryPercentage = 7,
		oc2dCategoryFraction = 8,
		oc2dCategoryScientific = 9,
		oc2dCategoryCustom = 12
	}
}
