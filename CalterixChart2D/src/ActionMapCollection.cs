namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The action maps of the 2D chart; nothing calls them, so no members are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("445E1AF9-E826-47C6-A6AB-EA79F482386B")]
    [ComImport()]
    public interface ActionMapCollection
    {
    }
}
