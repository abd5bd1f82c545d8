namespace CalterixChart2D
{
    /// <summary>
    /// Series display modes
    /// </summary>
    public enum DisplayConstants : int
    {
        /// <summary>
        /// get_SeriesDisplay returns a short, so cast these values to and from short.
        /// </summary>
        oc2dDisplayShow = 1,
        oc2dDisplayHide = 2,
        oc2dDisplayExclude = 3,
    }
}
