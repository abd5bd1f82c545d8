/*
 * Names area fill patterns as explicit int values, contiguous from 1 through 17.
 */
namespace CalterixChart2D
{
    /// <summary>
    /// Fill patterns
    /// </summary>
    public enum FillPatternConstants : int
    {
        /// <summary>
        /// Starts at 1, so a default value of 0 matches no member.
        /// </summary>
        oc2dFillNone = 1,
        oc2dFillSolid = 2,
        oc2dFill25Percent = 3,
        oc2dFill50Percent = 4,
        oc2dFill75Percent = 5,
        oc2dFillHorizontalStripe = 6,
        oc2dFillVerticalStripe = 7,
        oc2dFill45DegreeStripe = 8,
        oc2dFill135DegreeStripe = 9,
        oc2dFillDiagHatched = 10,
        oc2dFillCrossHatched = 11,
        oc2dFillBackwardDiagonal = 12,
        oc2dFillCross = 13,
        oc2dFillDiagonalCross = 14,
        oc2dFillForwardDiagonal = 15,
        oc2dFillHorizontal = 16,
        /// <summary>
        /// Highest member; casting a larger int yields an unnamed value.
        /// </summary>
        oc2dFillVertical = 17,
    }
}
