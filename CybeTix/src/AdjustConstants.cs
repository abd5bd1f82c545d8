/*
 * Three alignment values numbered from 1, so zero, the enum default, names none.
 */
namespace CybeTix
{
    public enum AdjustConstants
    {
        oc3dAdjustLeft = 1,
        oc3dAdjustRight = 2,
        oc3dAdjustCenter = 3,
    }
}
