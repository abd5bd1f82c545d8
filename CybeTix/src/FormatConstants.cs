/*
 * Names four picture formats numbered 1 to 4; the default value 0 matches none of them.
 */
namespace CybeTix
{
    public enum FormatConstants
    {
        oc3dFormatBitmap = 1,
        oc3dFormatMetafile = 2,
        oc3dFormatEnhMetafile = 3,
        oc3dFormatStandardMetafile = 4
    }
}
