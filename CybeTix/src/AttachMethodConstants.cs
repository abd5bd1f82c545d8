/*
 * Three attach methods numbered from 0, so the default is DataIndex.
 */
namespace CybeTix
{
    public enum AttachMethodConstants
    {
        oc3dAttachDataIndex = 0,
        oc3dAttachCoord = 1,
        oc3dAttachDataCoord = 2,
    }
}
