/*
 * Chart types: Surface is 0 and the default, Bar is 1.
 */
namespace CybeTix
{
    public enum ChartTypeConstants
    {
        oc3dTypeSurface,
        oc3dTypeBar,
    }
}
