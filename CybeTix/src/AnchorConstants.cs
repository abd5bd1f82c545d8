/*
 * Corner anchors OR a vertical flag (0x10, 0x20) with a horizontal one (1, 2), so 0x11 is
 * North|East.
 */
namespace CybeTix
{
    public enum AnchorConstants
    {
        oc3dAnchorNorth = 0x10,
        oc3dAnchorSouth = 0x20,
        oc3dAnchorEast = 1,
        oc3dAnchorWest = 2,
        oc3dAnchorNorthEast = 0x11,
        oc3dAnchorNorthWest = 0x12,
        oc3dAnchorSouthEast = 0x21,
        oc3dAnchorSouthWest = 0x22,
    }
}
