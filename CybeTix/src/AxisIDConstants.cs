/*
 * Axis identifiers X, Y and Z, implicitly numbered 0 to 2.
 */
namespace CybeTix
{
    public enum AxisIDConstants
    {
        oc3dAxisX,
        oc3dAxisY,
        oc3dAxisZ,
    }
}
