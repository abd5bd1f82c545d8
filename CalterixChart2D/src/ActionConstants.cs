namespace CalterixChart2D
{
    /// <summary>
    /// Actions for CallAction and the action maps. Nothing in this program calls an action on the
    /// 2D chart, so no members are declared.
    /// </summary>
    public enum ActionConstants
    {
    }
}
