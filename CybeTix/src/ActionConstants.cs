namespace CybeTix
{
    /// <summary>
    /// Action codes passed to CallAction and stored in action maps; values are fixed by the COM
    /// type library, so never renumber them.
    /// </summary>
    public enum ActionConstants
    {
        oc3dActionNone = 0,
        oc3dActionModifyStart = 1,
        oc3dActionModifyEnd = 2,
        oc3dActionModifyCancel = 3,
        oc3dActionRotate = 4,
        oc3dActionScale = 5,
        oc3dActionTranslate = 6,
        oc3dActionZoomStart = 7,
        oc3dActionZoomUpdate = 8,
        oc3dActionZoomEnd = 9,
        oc3dActionZoomCancel = 10,
        oc3dActionReset = 11,
        oc3dActionProperties = 12,
        oc3dActionRotateXAxis = 100,
        oc3dActionRotateYAxis = 101,
        oc3dActionRotateZAxis = 102,
        oc3dActionRotateEye = 103,
        oc3dActionRotateFree = 104,
        /// <summary>
        /// Mouse events handed to CallAction; the chart looks them up in its action maps by
        /// message and button. The numbers are free ones, not taken from a type library.
        /// </summary>
        CHART3DACTION_MOUSEDOWN = 200,
        CHART3DACTION_MOUSEUP = 201,
        CHART3DACTION_MOUSEMOVE = 202,
    }
}
