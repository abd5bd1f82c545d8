/*
 * Ten border styles implicitly numbered 0 to 9; None is 0, so an unset value means no border.
 */
namespace CybeTix
{
    public enum BorderTypeConstants
    {
        oc3dBorderNone,
        oc3dBorder3DOut,
        oc3dBorder3DIn,
        oc3dBorderShadow,
        oc3dBorderPlain,
        oc3dBorderEtchedIn,
        oc3dBorderEtchedOut,
        oc3dBorderFrameIn,
        oc3dBorderFrameOut,
        oc3dBorderBevel,
    }
}
