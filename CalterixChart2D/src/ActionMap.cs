namespace CalterixChart2D
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// One entry of the action maps; nothing calls its members, so none are declared.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("BE71C2A5-8534-4C7C-AAF4-D314CDF85983")]
    [ComImport()]
    public interface ActionMap
    {
    }
}
