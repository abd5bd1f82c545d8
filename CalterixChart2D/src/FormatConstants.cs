/*
 * Names image output formats as explicit int values 1 through 4, none at 0.
 */
namespace CalterixChart2D
{
    /// <summary>
    /// Image formats
    /// </summary>
    public enum FormatConstants : int
    {
        oc2dFormatBitmap = 1,
        oc2dFormatMetafile = 2,
        oc2dFormatEnhMetafile = 3,
        oc2dFormatStandardMetafile = 4,
    }
}
