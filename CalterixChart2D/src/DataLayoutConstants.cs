namespace CalterixChart2D
{
    /// <summary>
    /// Data layouts
    /// </summary>
    public enum DataLayoutConstants : int
    {
        /// <summary>
        /// Numbers are fixed by the COM type library; renumbering breaks interop calls.
        /// </summary>
        oc2dDataArray = 1,
        oc2dDataGeneral = 2,
    }
}
