namespace CalterixChart2D
{
    /// <summary>
    /// Focus directions for hit testing
    /// </summary>
    public enum FocusConstants : int
    {
        /// <summary>
        /// oc2dFocusXY equals oc2dFocusX plus oc2dFocusY; CoordToDataIndexObject takes a short.
        /// </summary>
        oc2dFocusX = 1,
        oc2dFocusY = 2,
        oc2dFocusXY = 3,
    }
}
