/*
 * Names chart kinds as explicit, contiguous int values from 1 through 11.
 */
namespace CalterixChart2D
{
    /// <summary>
    /// Chart types
    /// </summary>
    public enum ChartTypeConstants : int
    {
        /// <summary>
        /// Starts at 1, so a default-initialized value of 0 matches no member.
        /// </summary>
        oc2dTypePlot = 1,
        oc2dTypeBar = 2,
        oc2dTypePie = 3,
        oc2dTypeStackingBar = 4,
        oc2dTypeArea = 5,
        oc2dTypeHiLo = 6,
        oc2dTypeHiLoOpenClose = 7,
        oc2dTypeCandle = 8,
        oc2dTypePolar = 9,
        oc2dTypeRadar = 10,
        oc2dTypeFilledRadar = 11,
    }
}
