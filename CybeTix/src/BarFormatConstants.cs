/*
 * Two bar formats: Fixed is 0 and the default, Histogram is 1.
 */
namespace CybeTix
{
    public enum BarFormatConstants
    {
        oc3dBarFixed,
        oc3dBarHistogram,
    }
}
